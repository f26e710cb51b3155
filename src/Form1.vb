''' <summary>
''' Polls a serial measuring device for samples and plots them as a scope-style trace with a grid, a
''' highlighted trigger segment and two movable time cursors. Every Timer1 tick redraws from Data
''' and then sends GET. SerialPort1_DataReceived fills Data from the reply under a lock on Data, and
''' the tick resets its write index first. Buttons and track bars send text commands ended by a
''' carriage return. Time_print maps Time_div_set to a DIV command, a sample count and units, and
''' CalculateTime turns the distance between the cursors into a time and a frequency. Printing
''' redraws the same grid and trace on a fixed page area.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Grid divisions and plot margins in pixels, shared by screen drawing, printing and cursor
    ''' math; a division count must be even for the thick centre line to appear.
    ''' </summary>
    Public Const div_y As Integer = 8
    Public Const div_x As Integer = 10
    Public Const box_delta_y As Integer = 40
    Public Const box_delta_x As Integer = 40
    ''' <summary>
    ''' Sample buffer written by the receive handler and read by drawing and printing; SyncLock Data
    ''' guards the write index against the GET reset.
    ''' </summary>
    Dim Data(0 To 600) As Byte
    ''' <summary>
    ''' Number of samples stretched across the plot width; Time_print sets it and drawing clamps it
    ''' to 1..512 (0 becomes 512).
    ''' </summary>
    Dim Time_Bytes_Print As Integer
    ''' <summary>
    ''' Timebase index, kept in 0..14 by Button1 and Button2 and decoded by Time_print.
    ''' </summary>
    Dim Time_div_set As Byte
    Dim restart_count As Byte
    Dim Byte_RX_Count As Integer
    ''' <summary>
    ''' Trigger level on the same 0..255 scale as the samples; Write_Spectrum compares each sample
    ''' against it.
    ''' </summary>
    Dim trigoff As Byte 'Offset für Trigger
    ''' <summary>
    ''' Only X is used to place a time cursor; both cursors start at the left margin.
    ''' </summary>
    Dim TimeLinePoint1 As Point
    Dim TimeLinePoint2 As Point
    Dim myColorT1 As Color = System.Drawing.Color.DarkBlue
    Dim myColorT2 As Color = System.Drawing.Color.DarkRed
    ''' <summary>
    ''' True only while the left mouse button drags that cursor, between MouseDown and MouseUp.
    ''' </summary>
    Dim movingTimeL1 As Boolean
    Dim movingTimeL2 As Boolean
    Dim visbleTimeL As Boolean
    ''' <summary>
    ''' Value of one horizontal grid division in TimeDim units; FrequenzDim is the matching unit for
    ''' 1000 divided by a period.
    ''' </summary>
    Dim TimeBase As Decimal
    Dim TimeDim As String
    Dim FrequenzDim As String

    Private Sub Form1_Load(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Me.Load
        Dim COMS As String() 'Array für COM-Ports
        Dim Com_y As String
        Dim i As Integer

        ' Cursors start hidden and stacked on the left edge of the grid, so their measured
        ' interval is zero.
        visbleTimeL = False
        movingTimeL1 = False
        movingTimeL2 = False
        TimeLinePoint1.X = box_delta_x
        TimeLinePoint2.X = box_delta_x
        Time_Bytes_Print = 100

        ' Draws the grid and the trace before any port is open.
        Call Write_Spectrum()

        Timer1.Start() 'starten des timers zur aktualisierung der DRAT-Anzeige

        'COM-Ports setzen
        COMS = System.IO.Ports.SerialPort.GetPortNames()
        ' The first port name is preselected; with no ports, the box stays empty and PortName
        ' keeps its default.
        If COMS.Length > 0 Then
            ComboBox1.Text = COMS(0)
        End If
        For Each Com_y In COMS

            ComboBox1.Items.Add(Com_y)

        Next

        'Set default Wert for all Bytes + init COM
        For i = 0 To 599

            ' Mid-scale 128 gives a flat line at the centre of the grid until real samples arrive.
            Data(i) = 128

        Next
        If ComboBox1.Text <> "" Then
            SerialPort1.PortName = ComboBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' Renders the grid and trace off-screen, then copies them to the picture box and draws the
    ''' cursors directly on top. Sample value v maps to y = (255 - v) * Y2 + box_delta_y, so 255 is
    ''' the top line and 0 the bottom. Example: a 580x400 box gives X = 500, Y = 320, Y2 ≈ 1.255, so
    ''' v = 128 lands near y ≈ 199.
    ''' </summary>
    Private Sub Write_Spectrum()
        Dim penB As New Pen(Color.Black, 2)
        Dim penG As New Pen(Color.DarkGray, 1)
        Dim penDG As New Pen(Color.DarkGray, 3)
        Dim penDR As New Pen(Color.DarkRed, 3)
        Dim Context As BufferedGraphicsContext
        Dim Frontbuffer As BufferedGraphics
        Dim g, gBox As Graphics
        Dim X, Y, X1, X2, Y1, Y2 As Decimal
        Dim Trig_Cont As Byte


        Trig_Cont = 0

        Context = BufferedGraphicsManager.Current

        ' The buffer limit is set to the box size plus one so Allocate below can cover the whole
        ' box.
        Context.MaximumBuffer = New Size( _
            Me.PictureBox1.Width + 1, Me.PictureBox1.Height + 1)

        gBox = PictureBox1.CreateGraphics()
        Frontbuffer = Context.Allocate( _
            gBox, _
            New Rectangle(0, 0, Me.PictureBox1.Width, Me.PictureBox1.Height))

        Frontbuffer.Graphics.FillRectangle(Brushes.ForestGreen, _
              0, 0, Me.PictureBox1.Width, Me.PictureBox1.Height)

        g = Graphics.FromHwnd(PictureBox1.Handle)

        ' Example: a count of 0 or of 600 both become 512 before X2 is taken, so the division
        ' cannot be by zero.
        If Time_Bytes_Print > 512 Then
            Time_Bytes_Print = 512
        End If
        If Time_Bytes_Print = 0 Then
            Time_Bytes_Print = 512
        End If
        ' Plot area is the box minus a margin on each side; X1 and Y1 are the division sizes, and
        ' X2 and Y2 are pixels per sample and per level step.
        X = PictureBox1.Width - 2 * box_delta_x
        Y = PictureBox1.Height - 2 * box_delta_y

        Y1 = Y / div_y
        X1 = X / div_x

        Y2 = Y / 255
        X2 = X / Time_Bytes_Print


        'Y-Axis
        For i As Decimal = 0 To div_y
            ' The middle grid line (i = 4 here, i = 5 for the X loop) is drawn with the 3-pixel
            ' pen as the zero reference.
            If i = (div_y / 2) Then
                Frontbuffer.Graphics.DrawLine(penDG, box_delta_x, Y1 * i + box_delta_y, X + box_delta_x, Y1 * i + box_delta_y)
            Else
                Frontbuffer.Graphics.DrawLine(penG, box_delta_x, Y1 * i + box_delta_y, X + box_delta_x, Y1 * i + box_delta_y)
            End If
        Next
        'X-Axis
        For i As Decimal = 0 To div_x
            If i = (div_x / 2) Then
                Frontbuffer.Graphics.DrawLine(penDG, X1 * i + box_delta_x, box_delta_y, X1 * i + box_delta_x, Y + box_delta_y)
            Else
                Frontbuffer.Graphics.DrawLine(penG, X1 * i + box_delta_x, box_delta_y, X1 * i + box_delta_x, Y + box_delta_y)
            End If
        Next

        'Draw Lines(Connect Points)
        For i As Decimal = 1 To Time_Bytes_Print

            'Draw Triggerline
            If Data(i) >= trigoff And Trig_Cont = 0 Then
                ' Segment i joins sample i to sample i + 1. Only the first segment whose start
                ' sample reaches trigoff is red, because Trig_Cont blocks any later match in the
                ' same frame.
                Frontbuffer.Graphics.DrawLine(penDR, (i * X2) - X2 + box_delta_x, ((255 - Data(i)) * Y2) + box_delta_y, i * X2 + box_delta_x, ((255 - Data(i + 1)) * Y2) + box_delta_y)
                Trig_Cont = 1
            Else
                Frontbuffer.Graphics.DrawLine(penB, (i * X2) - X2 + box_delta_x, ((255 - Data(i)) * Y2) + box_delta_y, i * X2 + box_delta_x, ((255 - Data(i + 1)) * Y2) + box_delta_y)

            End If
        Next

        ' The cursors are drawn after Render so they sit on top of the finished frame.
        Frontbuffer.Render(g)

        DrawLines(g, TimeLinePoint2, myColorT2)
        DrawLines(g, TimeLinePoint1, myColorT1)

        ' Buffers, graphics and pens are created on every redraw, so each must be disposed here.
        Frontbuffer.Dispose()
        gBox.Dispose()
        g.Dispose()
        penB.Dispose()
        penG.Dispose()
        penDG.Dispose()
        penDR.Dispose()
    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles Me.SizeChanged

        Call Write_Spectrum()
    End Sub

    ''' <summary>
    ''' The frame drawn here comes from the previous GET reply.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Timer1.Tick
        Call Write_Spectrum()

        If (SerialPort1.IsOpen = True) Then ' wenn Serialport geöffnet
            ' Incremented from 0 to 1 and reset to 0 on the same tick, so a GET goes out on every
            ' tick while the port is open.
            restart_count = restart_count + 1
            If (restart_count = 1) Then
                ' Resetting the index before GET, under the lock of the receive loop, makes the reply
                ' fill Data from the start; the frame drawn above comes from the previous reply.
                SyncLock Data
                    Byte_RX_Count = 0
                End SyncLock
                ' A device that has gone away (unplugged) closes the port and is reported.
                Try
                    SerialPort1.Write("GET") 'GET-dateien senden
                    SerialPort1.Write(vbCr) 'Carriage return
                Catch ex As Exception
                    ' Called while IsOpen is still true, so the toggle takes its closing branch.
                    Button6_Click(Button6, e)
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                restart_count = 0
            End If
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button6.Click
        'Funktion die den Seriellen-Port öffnet oder Schließt

        If (SerialPort1.IsOpen = False) Then
            ' A port that is busy or not there is reported and leaves everything as it was.
            Try
                SerialPort1.Open()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            ' The button text names the next action; red marks the closed state.
            Button6.Text = "CLOSE"
            Button6.BackColor = SystemColors.Control
            ' The port cannot be switched while it is open.
            ComboBox1.Enabled = False

            Time_div_set = 12
            Call Time_print()
            'default Einstellungen für Trigger
            TrackBar2.Value = 128
            trigoff = 128
            SerialPort1.Write("TRIGOFF")
            ' Str puts a leading space before non-negative numbers, so the device receives
            ' "TRIGOFF 128" followed by a carriage return.
            SerialPort1.Write(Str(128))
            SerialPort1.Write(vbCr)
            SerialPort1.Write("TRIGFL")
            SerialPort1.Write(vbCr)

            TrackBar3.Value = 0
            SerialPort1.Write("TRIGDEL")
            SerialPort1.Write(Str(0))
            SerialPort1.Write(vbCr)

            TrackBar1.Value = 128
            SerialPort1.Write("OFFSET")
            SerialPort1.Write(Str(128))
            SerialPort1.Write(vbCr)


        Else
            Button6.Text = "OPEN"
            ComboBox1.Enabled = True
            Button6.BackColor = Color.Red
            ' After closing, the trace keeps the last samples received.
            SerialPort1.Close()

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button1.Click
        If (SerialPort1.IsOpen = True) Then
            ' Stops at 14, the last setting Time_print knows; the port check matters because
            ' Time_print writes to it.
            If Time_div_set < 14 Then
                Time_div_set = Time_div_set + 1
            End If
            Call Time_print()
        End If
    End Sub

    ''' <summary>
    ''' Applies timebase setting Time_div_set by sending its DIV command and setting the label, the
    ''' samples plotted and the units, then refreshes the cursor readout. The refresh interval is
    ''' 150 ms, except 250 ms for the millisecond settings. Example: setting 12 shows "1 ms", sends
    ''' "DIV 2,32" and plots 71 samples, so a 500-pixel plot gives about 7 pixels per sample.
    ''' </summary>
    Private Sub Time_print()
        Timer1.Interval = 150
        If (Time_div_set = 0) Then
            TextBox1.Text = "100 ns"
            Time_Bytes_Print = 60
            SerialPort1.Write("DIV 0,0") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 100
            TimeDim = "ns"
            FrequenzDim = "MHz"
        End If
        If (Time_div_set = 1) Then
            TextBox1.Text = "250 ns"
            Time_Bytes_Print = 150
            SerialPort1.Write("DIV 0,0") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 250
            TimeDim = "ns"
            FrequenzDim = "MHz"
        End If
        If (Time_div_set = 2) Then
            TextBox1.Text = "500 ns"
            Time_Bytes_Print = 300
            SerialPort1.Write("DIV 0,0") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 500
            TimeDim = "ns"
            FrequenzDim = "MHz"
        End If
        If (Time_div_set = 3) Then
            TextBox1.Text = "1 µs"
            Time_Bytes_Print = 300
            SerialPort1.Write("DIV 0,1") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 1
            TimeDim = "µs"
            FrequenzDim = "kHz"
        End If
        If (Time_div_set = 4) Then
            TextBox1.Text = "2.5 µs"
            Time_Bytes_Print = 300
            SerialPort1.Write("DIV 0,4") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 2.5
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 5) Then
            TextBox1.Text = "5 µs"
            Time_Bytes_Print = 300
            SerialPort1.Write("DIV 0,9") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 5
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 6) Then
            TextBox1.Text = "10 µs"
            Time_Bytes_Print = 300
            SerialPort1.Write("DIV 0,19") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 10
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 7) Then
            TextBox1.Text = "25 µs"
            Time_Bytes_Print = 385
            SerialPort1.Write("DIV 0,38") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 25
            FrequenzDim = "KHz"
            TimeDim = "µs"
        End If
        If (Time_div_set = 8) Then
            TextBox1.Text = "50 µs"
            Time_Bytes_Print = 188
            SerialPort1.Write("DIV 1,4") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 50
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 9) Then
            TextBox1.Text = "100 µs"
            Time_Bytes_Print = 375
            SerialPort1.Write("DIV 1,4") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 100
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 10) Then
            TextBox1.Text = "250 µs"
            Time_Bytes_Print = 261
            SerialPort1.Write("DIV 1,14") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 250
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 11) Then
            TextBox1.Text = "500 µs"
            Time_Bytes_Print = 355
            SerialPort1.Write("DIV 1,21") '  send data
            SerialPort1.Write(vbCr)
            TimeBase = 500
            TimeDim = "µs"
            FrequenzDim = "KHz"
        End If
        If (Time_div_set = 12) Then
            TextBox1.Text = "1 ms"
            Time_Bytes_Print = 71
            SerialPort1.Write("DIV 2,32") '  send data
            SerialPort1.Write(vbCr)
            Timer1.Interval = 250
            TimeBase = 1
            TimeDim = "ms"
            FrequenzDim = "Hz"
        End If
        If (Time_div_set = 13) Then
            TextBox1.Text = "2.5 ms"
            Time_Bytes_Print = 90
            SerialPort1.Write("DIV 2,64") '  send data
            SerialPort1.Write(vbCr)
            Timer1.Interval = 250
            TimeBase = 2.5
            TimeDim = "ms"
            FrequenzDim = "Hz"
        End If
        If (Time_div_set = 14) Then
            TextBox1.Text = "5 ms"
            Time_Bytes_Print = 180
            SerialPort1.Write("DIV 2,64") '  send data
            SerialPort1.Write(vbCr)
            Timer1.Interval = 250
            TimeBase = 5
            TimeDim = "ms"
            FrequenzDim = "Hz"
        End If
        ' Recomputes the cursor readout with the new TimeBase and units.
        Call CalculateTime()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button3.Click
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Write("AC")
            SerialPort1.Write(vbCr)             ' send data

        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button4.Click
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Write("DC") '  send data
            SerialPort1.Write(vbCr)
        End If
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        If (SerialPort1.IsOpen = True) Then

            SerialPort1.Write("OFFSET")
            ' Track bar value goes out with Str's leading space, for example "OFFSET 64".
            SerialPort1.Write(Str(TrackBar1.Value))
            SerialPort1.Write(vbCr)

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button2.Click
        If (SerialPort1.IsOpen = True) Then
            ' Stops at 0, the lowest setting Time_print handles.
            If Time_div_set > 0 Then
                Time_div_set = Time_div_set - 1
            End If
            Call Time_print()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so the lock keeps this loop and the reset in Timer1_Tick from
    ''' interleaving.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As _
 Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        Dim i As Integer

        If (SerialPort1.IsOpen = True) Then
            SyncLock Data
                For i = 1 To SerialPort1.BytesToRead
                    ' Every waiting byte is stored in turn; the index wraps after 512, so only
                    ' Data(0) to Data(512) are written.
                    Data(Byte_RX_Count) = SerialPort1.ReadByte()
                    Byte_RX_Count = Byte_RX_Count + 1
                    If Byte_RX_Count > 512 Then
                        Byte_RX_Count = 0
                    End If

                Next
            End SyncLock
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Takes effect at the next Open; the box is disabled while the port is open.
        SerialPort1.PortName = ComboBox1.Text
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button7.Click
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button5.Click
        ' The preview dialog shares PrintDocument1, so preview and print run the same PrintPage
        ' handler.
        PrintPreviewDialog1.Document = PrintDocument1
        If PrintPreviewDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Draws the same grid and trace as Write_Spectrum on a fixed 570x440 area inside the same
    ''' margins. It draws straight onto the page, with no buffer, trigger highlight or cursors.
    ''' Example: with 71 samples, X2 = 570 / 71 ≈ 8.03 points per sample.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
      ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics

        g = e.Graphics
        Dim pen As New Pen(Color.Black, 1)
        Dim penG As New Pen(Color.DarkGray, 1)
        Dim penDG As New Pen(Color.DarkGray, 3)
        Dim i As Integer
        Dim X, Y As Integer
        Dim X1, X2, Y1, Y2 As Decimal

        ' The same clamp as the screen drawing, which also changes the count used by later
        ' redraws.
        If Time_Bytes_Print > 512 Then
            Time_Bytes_Print = 512
        End If
        If Time_Bytes_Print = 0 Then
            Time_Bytes_Print = 512
        End If
        X = 570
        Y = 440

        Y1 = Y / div_y
        X1 = X / div_x
        Y2 = Y / 255
        X2 = X / Time_Bytes_Print

        'Y-Axis
        For i = 0 To div_y
            If i = (div_y / 2) Then
                g.DrawLine(penDG, box_delta_x, Y1 * i + box_delta_y, X + box_delta_x, Y1 * i + box_delta_y)
            Else
                g.DrawLine(penG, box_delta_x, Y1 * i + box_delta_y, X + box_delta_x, Y1 * i + box_delta_y)
            End If
        Next
        'X-Axis
        For i = 0 To div_x
            If i = (div_x / 2) Then
                g.DrawLine(penDG, X1 * i + box_delta_x, box_delta_y, X1 * i + box_delta_x, Y + box_delta_y)
            Else
                g.DrawLine(penG, X1 * i + box_delta_x, box_delta_y, X1 * i + box_delta_x, Y + box_delta_y)
            End If
        Next

        'Connect Points
        For i = 1 To Time_Bytes_Print
            g.DrawLine(pen, (i * X2) - X2 + box_delta_x, ((255 - Data(i)) * Y2) + box_delta_y, i * X2 + box_delta_x, ((255 - Data(i + 1)) * Y2) + box_delta_y)
        Next

    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        If (SerialPort1.IsOpen = True) Then
            ' Stored locally as well, so the red trigger segment on screen follows the level sent
            ' to the device.
            trigoff = TrackBar2.Value 'set value from TrackBar
            SerialPort1.Write("TRIGOFF")
            SerialPort1.Write(Str(trigoff))
            SerialPort1.Write(vbCr)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button8.Click
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Write("TRIGFL")
            SerialPort1.Write(vbCr)
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button9.Click
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Write("TRIGFH")
            SerialPort1.Write(vbCr)
        End If
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        If (SerialPort1.IsOpen = True) Then
            SerialPort1.Write("TRIGDEL")
            SerialPort1.Write(Str(TrackBar3.Value))
            SerialPort1.Write(vbCr)
        End If
    End Sub


    'calculate the time between the TimeLines
    Private Sub CalculateTime()
        ' Pixel distance between the cursors, divided by one division's width and multiplied by
        ' TimeBase, gives the interval. Example: cursors 100 px apart on a 500-pixel plot (X1 =
        ' 50) at 1 ms per division read "2.00 ms", then 1000 / 2 = 500 gives "500 Hz".
        Dim X, X1, helpL, pTime As Decimal
        If (visbleTimeL = True) Then

            ' The cursor order does not matter; only the absolute distance counts.
            helpL = TimeLinePoint1.X - TimeLinePoint2.X
            If helpL < 0 Then
                helpL = helpL * (-1)
            End If

            X = PictureBox1.Width - 2 * box_delta_x
            ' Same division width as the grid in Write_Spectrum.
            X1 = X / div_x

            pTime = (TimeBase * helpL) / X1
            'Zeiten gegen Runden
            If (pTime >= 100) Then
                ' The range sets the decimals, from none at 100 and above down to three below 1,
                ' and a small amount is added before formatting.
                TextBox3.Text = Format(CDbl(pTime) + 0.05, "0 ") + TimeDim
            ElseIf pTime >= 10 Then
                TextBox3.Text = Format(CDbl(pTime) + 0.005, "0.0 ") + TimeDim
            ElseIf pTime >= 1 Then
                TextBox3.Text = Format(CDbl(pTime) + 0.0005, "0.00 ") + TimeDim
            Else
                TextBox3.Text = Format(CDbl(pTime) + 0.00005, "0.000 ") + TimeDim
            End If

            'Calculate Frequenz
            If pTime <> 0 Then
                ' 1000 divided by a period in ns gives MHz, in µs gives kHz and in ms gives Hz,
                ' which is why FrequenzDim is paired with TimeDim.
                pTime = 1000 / pTime

                If (pTime >= 100) Then
                    TextBox2.Text = Format(CDbl(pTime) + 0.05, "0 ") + FrequenzDim
                ElseIf pTime >= 10 Then
                    TextBox2.Text = Format(CDbl(pTime) + 0.005, "0.0 ") + FrequenzDim
                ElseIf pTime < 1 Then
                    TextBox2.Text = Format(CDbl(pTime) + 0.00005, "0.000 ") + FrequenzDim
                Else
                    TextBox2.Text = Format(CDbl(pTime) + 0.0005, "0.00 ") + FrequenzDim
                End If
            Else
                TextBox2.Text = ""
            End If

        End If

    End Sub


    ''' <summary>
    ''' While a cursor is held, the old line is painted over in the box's BackColor and the new one
    ''' is drawn. The next Write_Spectrum fully redraws the picture. The point is stored with the
    ''' mouse Y, but DrawLines uses only X.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim g As Graphics
        g = PictureBox1.CreateGraphics()

        Dim myColor As System.Drawing.Color
        Dim myPoint As Point
        Dim helpX As Decimal

        If (movingTimeL1 Or movingTimeL2) = True Then

            If movingTimeL1 Then
                myPoint = TimeLinePoint1
                myColor = myColorT1

            Else
                myPoint = TimeLinePoint2
                myColor = myColorT2

            End If

            'Delete old TimeLine
            DrawLines(g, myPoint, PictureBox1.BackColor)

            'Calculate and Draw new TimeLine
            helpX = e.X
            ' The cursor is kept within the left and right margins of the grid.
            If helpX < box_delta_x Then
                helpX = box_delta_x
            End If
            If helpX > PictureBox1.Width - box_delta_x Then
                helpX = PictureBox1.Width - box_delta_x
            End If
            myPoint = New Point(helpX, e.Y)
            DrawLines(g, myPoint, myColor)

            If movingTimeL1 Then
                TimeLinePoint1 = myPoint
            Else
                TimeLinePoint2 = myPoint
            End If

        End If
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Draws a cursor as a vertical line from the top grid edge to just below the bottom one, with
    ''' a small square at y 35 above the grid as a handle. Nothing is drawn while the cursors are
    ''' hidden, which also makes erasing in MouseMove a no-op then.
    ''' </summary>
    Private Sub DrawLines(ByVal graph As Graphics, ByVal p As Point, ByVal c As System.Drawing.Color)
        Dim penT As Pen
        Dim P1 As Point
        Dim P2 As Point
        If visbleTimeL = True Then
            penT = New Pen(c, 2)
            P1 = New Point(p.X, box_delta_y)
            P2 = New Point(p.X, PictureBox1.Height - box_delta_y + 2)

            graph.DrawRectangle(penT, p.X - 3, 35, 5, 5)
            graph.DrawLine(penT, P1, P2)
            penT.Dispose()
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' A cursor is grabbed when its X lies between e.X - 2 and e.X + 3. Cursor 1 wins when both
        ' are in range, so the first drag from the stacked start moves cursor 1.
        If (visbleTimeL And e.Button = MouseButtons.Left) Then
            If ((e.X - 3 <= TimeLinePoint1.X) And (e.X + 2 >= TimeLinePoint1.X)) Then
                movingTimeL1 = True
            ElseIf ((e.X - 3 <= TimeLinePoint2.X) And (e.X + 2 >= TimeLinePoint2.X)) Then
                movingTimeL2 = True
            End If

        End If


    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button = MouseButtons.Left Then
            movingTimeL1 = False
            movingTimeL2 = False
            ' The readout updates only on release, not while dragging.
            CalculateTime()
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles Button10.Click
        ' Hiding clears both readouts; showing computes them at once from the stored cursor
        ' positions.
        If visbleTimeL Then
            visbleTimeL = False
            Button10.Text = "on"
            TextBox3.Text = ""
            TextBox2.Text = ""
        Else
            visbleTimeL = True
            Button10.Text = "off"
            CalculateTime()
        End If
    End Sub
End Class
