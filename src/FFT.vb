Module FFT

    Public N_max As Object = 16384
    Dim REX(N_max) As Double
    Dim IMX(N_max) As Double
    Public Nfft, N05fft As Integer
    Private N As Integer
    Dim smax As Decimal, maxvalue As Double
    Public df, fn As Decimal

    Private Sub RunTransform()

        '-----------------------------------------------------------------------
        ' This is the original Cooley-Tukey FFT algorithm adapted from four1
        ' in Press, "Numerical Recipies in C", 1992, pp. 507-508. Four1
        ' requires that the arrays of real and imaginary parts start with index 1,
        ' not index 0 as is usually done in VB. This routine uses the convention of
        ' starting all arrays from index 0.

        ' INPUT/OUTPUT COMPLEX ARRAYS:
        '             REX(), real part
        '             IMX(), imaginary part
        '             must be dimensioned at least N-1 in the calling
        '             routine

        ' INPUT:
        '             N = length of the arrays REX() and IMX() to be
        '             ************ N MUST BE A POWER OF TWO ***********

        ' OUTPUT:
        '             The discrete Fourier transform of REX(j) + i IMX(j)
        '             is stored in itself upon exit.  That is, the output
        '             is returned in the input arrays.
        '-----------------------------------------------------------------------

        Dim i1, i2, i3, i4, ip2, i, j, k, L, m As Integer
        Dim c1, c2, wr, wi, wstpr, wstpi, wtemp As Double

        j = N - 1

        ip2 = N \ 2

        ' Assigning the Double to an Integer rounds it, so N must be a power of two or m is wrong.
        m = Math.Log(N) / Math.Log(2)

        '----------- Binary-reversal part.

        i3 = ip2

        For i = 1 To (j - 1)

            ' i3 holds the bit-reversed index of i; swapping only when i < i3 exchanges each pair
            ' once.
            If i >= i3 Then GoTo L400

            ' exchange a(i) and a(i3)

            wr = REX(i3)
            wi = IMX(i3)

            REX(i3) = REX(i)
            IMX(i3) = IMX(i)

            REX(i) = wr
            IMX(i) = wi

L400:

            i4 = ip2

            Do While i4 <= i3

                i3 = i3 - i4

                i4 = i4 / 2

            Loop

            i3 = i3 + i4

        Next i

        '------------- End of binary-reversal part of the FFT Routine ------------------


        '------------- Transformation part which does all the computation -------------
        '              Note:  i1, i2 below are the leg length and the number of legs.
        '                     c1, c2 are the cosine and sine values respectively.
        '------------------------------------------------------------------------------

        For L = 1 To m

            i2 = 2 ^ (L)

            i1 = i2 / 2

            c1 = 1.0

            c2 = 0.0

            wstpr = Math.Cos(Math.PI / i1)
            ' The negative sine makes this a forward transform with twiddle exp(-2*pi*i/i2).
            wstpi = -Math.Sin(Math.PI / i1)


            For k = 1 To i1

                i = k - 1

                Do While i <= j

                    i3 = i + i1

                    wr = REX(i3) * c1 - IMX(i3) * c2
                    wi = REX(i3) * c2 + IMX(i3) * c1

                    REX(i3) = REX(i) - wr
                    IMX(i3) = IMX(i) - wi

                    REX(i) = REX(i) + wr
                    IMX(i) = IMX(i) + wi

                    i = i + i2

                Loop

                ' The old c1 is kept because c1 is overwritten before c2 needs it.
                wtemp = c1
                c1 = c1 * wstpr - c2 * wstpi
                c2 = wtemp * wstpi + c2 * wstpr

            Next k

        Next L


        '--------------------- End of transformation routine -------------------------

    End Sub


    Public Sub Calculate_fft(ByVal Dat As Object(), ByRef DatFFT As Object(), ByRef NullLine As Byte, ByRef maxvalue As Double, ByRef smax As Decimal)

        For i = 0 To Nfft
            ' Dat needs Nfft + 1 entries because the loop includes i = Nfft. The Hanning weight is
            ' 0 at i = 0 and 1 at i = Nfft/2; for Nfft = 8 and i = 2 it is 0.5 - 0.5*cos(pi/2) =
            ' 0.5.
            REX(i) = (Dat(i) - NullLine) / Form1.Uss_corr * (0.5 - 0.5 * Math.Cos(2 * Math.PI * i / Nfft))        'apply hanning window
            IMX(i) = 0
        Next

        N = Nfft

        RunTransform()

        '-----------------Calculate absolute Value-----------------------
        maxvalue = 0
        ' Only bins 0 to N05fft are kept, since the upper bins of a real input mirror the lower
        ' ones.
        For i = 0 To N05fft
            DatFFT(i) = Math.Sqrt(IMX(i) * IMX(i) + REX(i) * REX(i))
            ' The strict > keeps the lowest bin on ties; if every bin is 0, smax keeps the
            ' caller's value.
            If DatFFT(i) > maxvalue Then
                maxvalue = DatFFT(i)
                smax = i
            End If
        Next
    End Sub


    ''' <summary>
    ''' The unit is chosen from fn, not Value, so all axis labels share one unit. For fn = 50000 and
    ''' Value = 12500 the result is "12.5" with " KHz".
    ''' </summary>
    Public Function xAchse(ByVal Value As Decimal, ByVal fn As Decimal, ByRef DimResultat As String) As String

        If fn < 1000 Then
            DimResultat = " Hz"
        Else
            fn /= 1000
            If fn < 1000 Then
                Value /= 1000 : DimResultat = " KHz"
            Else
                fn /= 1000
                Value /= 1000000
                DimResultat = " MHz"
            End If
        End If
        xAchse = FormatxFDim(Value)
    End Function

    Public Function FormatFrequenz(ByVal Value As Decimal) As String
        If Value < 1000 Then
            FormatFrequenz = " Hz"
        Else
            Value /= 1000
            If Value < 1000 Then
                FormatFrequenz = " KHz"
            Else
                Value /= 1000
                FormatFrequenz = " MHz"
            End If
        End If

        FormatFrequenz = FormatxFDim(Value) & FormatFrequenz
    End Function

    Public Function FormatxFDim(ByVal Value As Decimal) As String
        ' Zero is printed as "0" with no decimals.
        If Value = 0 Then FormatxFDim = Format(Value, "0") : Exit Function
        ' This branch shows two more decimals at every magnitude.
        If Form1.fft_exp_sampels > 1 Then
            If Value < 1 Then FormatxFDim = Format(Value, "0.00000") : Exit Function
            If Value < 10 Then FormatxFDim = Format(Value, "0.0000") : Exit Function
            If Value < 100 Then FormatxFDim = Format(Value, "0.000") : Exit Function
            FormatxFDim = Format(Value, "0.00") : Exit Function
        Else
            If Value < 1 Then FormatxFDim = Format(Value, "0.000") : Exit Function
            If Value < 10 Then FormatxFDim = Format(Value, "0.00") : Exit Function
            If Value < 100 Then FormatxFDim = Format(Value, "0.0") : Exit Function
            FormatxFDim = Format(Value, "0.") : Exit Function
        End If
    End Function
End Module
