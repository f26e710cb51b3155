Module daten
    Const header_dso As Byte = 7

    Sub speichern(ByVal FileStream As IO.FileStream, ByVal Vers() As Byte, ByVal teiler As Decimal, ByVal TimeDivSet As Byte, ByVal trgoff As Byte, ByVal TrPnt As Decimal)
        Dim puffer(33 * 1024) As Byte
        Dim GZipStream As New IO.Compression.GZipStream(FileStream, IO.Compression.CompressionMode.Compress)
        puffer(0) = header_dso 'byte 0 header
        For j As Long = 1 To 2 'byte 1-2 version
            puffer(j) = Vers(j - 1)
        Next
        puffer(3) = Convert.ToByte(teiler) ' byte 3 Vertical Set
        puffer(4) = TimeDivSet ' byte 4 time div set
        puffer(5) = trgoff 'byte 5 trigger offset
        ' The position must fit 0..65535 to split into two bytes.
        puffer(6) = Convert.ToInt64(TrPnt) And 255 ' low byte trg position
        puffer(7) = Convert.ToInt64(TrPnt) >> 8 ' high byte trg position
        GZipStream.Write(puffer, 0, 8)
        For j As Long = 0 To 32 * 1024
            puffer(j) = Convert.ToByte(Form1.Data(j))
        Next
        GZipStream.Write(puffer, 0, puffer.Length)


        GZipStream.Close()
    End Sub

    Function laden(ByVal FileStream As IO.FileStream, ByRef ldDat() As Object, ByRef ldmaxDatValue As Decimal, ByRef ldDIV_teiler As Decimal, ByRef ldTime_div_set As Byte, ByRef ldtrigoff As Byte, ByRef ldTrPoint As Integer, ByRef NullLine As Byte) As Boolean
        Dim header(0) As Byte
        Dim puffer(33 * 1024) As Byte
        Dim GZipStream As New IO.Compression.GZipStream(FileStream, IO.Compression.CompressionMode.Decompress)
        GZipStream.Read(header, 0, 1)
        ' The first byte gives the header length, so the rest lands from index 0: version at 0-1,
        ' scale 2, time base 3, trigger offset 4, position 5-6.
        lesen(GZipStream, puffer, header(0))
        If puffer(0) = Form1.Version(0) And puffer(1) = Form1.Version(1) And header(0) = 7 Then
            ldDIV_teiler = puffer(2) 'DIV teiler
            ldTime_div_set = puffer(3) ' time_divset
            ldtrigoff = puffer(4) ' trgoffset
            ldTrPoint = puffer(6) ' TrgPST L
            ' High byte shifted up plus low byte, e.g. low 44 and high 1 give 300.
            ldTrPoint = puffer(5) + (ldTrPoint << 8)
            lesen(GZipStream, puffer, 32 * 1024 + 1) 'DataContent, the 32769 samples speichern wrote
            ldmaxDatValue = 0
            Dim minvalue As Byte = 255
            For j As Long = 0 To 32 * 1024
                ldDat(j) = puffer(j)
                If ldDat(j) > ldmaxDatValue Then ldmaxDatValue = ldDat(j)
                ' Only the first 16384 samples set the minimum; the baseline is halfway, e.g. max
                ' 200, min 40 gives 120.
                If j < 16384 And ldDat(j) < minvalue Then minvalue = ldDat(j)
            Next
            NullLine = Convert.ToByte(((ldmaxDatValue - minvalue) / 2) + minvalue)
            laden = True
        Else
            laden = False
        End If
        GZipStream.Close()
    End Function

    ' One Read of a decompressing stream may give fewer bytes than asked, so this reads until
    ' count bytes are in puffer or the stream ends.
    Private Sub lesen(ByVal GZipStream As IO.Compression.GZipStream, ByVal puffer() As Byte, ByVal count As Integer)
        Dim gelesen As Integer = 0
        Dim n As Integer
        Do
            n = GZipStream.Read(puffer, gelesen, count - gelesen)
            gelesen = gelesen + n
        Loop While n > 0 And gelesen < count
    End Sub
End Module
