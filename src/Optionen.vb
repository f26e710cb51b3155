' Options dialog for the timer repeat rate, the FFT sample count, the Uss correction and the graph
' amplitude correction, and for showing tooltips. KeyPress handlers filter typed characters and
' Validating handlers clamp values to their ranges. Nothing is applied until OK, which pushes the
' values into Form1, rebuilds the FFT when the sample exponent changes and writes every option to
' the registry. The hints checkbox is the exception: it switches tooltips immediately, so Cancel
' restores them from Form1.ToolTip, which only OK updates.
Imports System.Windows.Forms.Control
Imports System.ComponentModel
Public Class Optionen

    Private Sub Optionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip_Wiederholrate.SetToolTip(TextBox_Wiederholrate, "Eingabe 1 bis 999" & vbCrLf & "Empfehlung:" & vbCrLf & "langsamer PC: > 150" & vbCrLf & "sonst: 20")
        ToolTip_FFT_Samples.SetToolTip(ComboBox_FFT_Samples, "CPU-Last auch abhängig" & vbCrLf & "von FFT-Samples, Div" & vbCrLf & "Empfehlung:" & vbCrLf & "langsamer PC: <= 2048")
        ToolTip_Uss.SetToolTip(TextBox_Uss, "Eingabe 0,5 bis 100 und 0" & vbCrLf & "0 keine Darstellung Uss")
        ToolTip_UssGraphik.SetToolTip(TextBox_UssGraphik, "Eingabe 0,5 bis 2" & vbCrLf & "Amplitudenkorrektur")
        ' Tooltips start in the state last saved in Form1.ToolTip.
        visible_ToolTip_Optionen(Form1.ToolTip)
    End Sub

    ''' <summary>
    ''' Switches tooltips here and also on Form1 and Farben, so toggling the checkbox takes effect
    ''' in all three forms at once.
    ''' </summary>
    Sub visible_ToolTip_Optionen(ByVal tmpToolTip As Boolean)       'Optionen

        ToolTip_Wiederholrate.Active = tmpToolTip
        ToolTip_FFT_Samples.Active = tmpToolTip
        ToolTip_Uss.Active = tmpToolTip
        ToolTip_UssGraphik.Active = tmpToolTip

        Form1.visible_ToolTip(tmpToolTip)
        Farben.visible_ToolTip(tmpToolTip)

    End Sub

   
    Private Sub TextBox_Wiederholrate_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Wiederholrate.KeyPress
        ' IsNumeric on a single character lets only digits through; backspace is allowed so the
        ' text can still be edited, and any other key is swallowed.
        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = vbBack) Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub TextBox_Wiederholrate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox_Wiederholrate.Validating

        ' Val returns 0 for empty or non-numeric text, so a blank field becomes 1, the lowest
        ' interval.
        If Val(TextBox_Wiederholrate.Text) <= 0 Then
            TextBox_Wiederholrate.Text = 1
        End If

    End Sub

    Private Sub TextBox_Uss_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Uss.KeyPress
        ' The comma is allowed as the decimal separator.
        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = ",") And Not (e.KeyChar = vbBack) Then
            e.KeyChar = ""
        End If
    End Sub
   
    Private Sub TextBox_Uss_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox_Uss.Validating
        Dim tmp_value As Decimal

        If Decimal.TryParse(TextBox_Uss.Text, tmp_value) Then

            ' Zero is kept because it means no Uss display; otherwise 0,3 becomes 0,5 and 150
            ' becomes 100.
            If tmp_value < 0.5 And tmp_value <> 0 Then
                TextBox_Uss.Text = "0,5"
            ElseIf tmp_value > 100 Then
                TextBox_Uss.Text = "100"
            End If

        Else
            ' Text that does not parse reverts to the correction value currently in use.
            TextBox_Uss.Text = Form1.Uss_corr
        End If

    End Sub
   
    Private Sub TextBox_UssGraphik_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_UssGraphik.KeyPress
        If Not (IsNumeric(e.KeyChar)) And Not (e.KeyChar = ",") And Not (e.KeyChar = vbBack) Then
            e.KeyChar = ""
        End If
    End Sub
   
    Private Sub TextBox_UssGraphik_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox_UssGraphik.Validating
        Dim tmp_value As Decimal

        If Decimal.TryParse(TextBox_UssGraphik.Text, tmp_value) Then

            ' The range is 0,5 to 2, with no exception for zero.
            If tmp_value < 0.5 Then
                TextBox_UssGraphik.Text = "0,5"
            ElseIf tmp_value > 2 Then
                TextBox_UssGraphik.Text = "2"
            End If

        Else
            TextBox_UssGraphik.Text = Form1.UssGr_corr
        End If

    End Sub

    Private Sub CheckBox_Hinweise_Click(sender As Object, e As System.EventArgs) Handles CheckBox_Hinweise.Click
        ' The tooltip change applies at once, before OK or Cancel.
        visible_ToolTip_Optionen(CheckBox_Hinweise.Checked)
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        '/******************************************************************************
        '* Function: Endet Optionen mit OK
        '*******************************************************************************/
        Dim tmp_fft_samples As Short
        Dim old_fft_exp_sampels As Byte

        ' The timer is stopped and restarted so the new interval takes effect.
        Form1.Timer1.Stop()
        Form1.Timer1.Interval = TextBox_Wiederholrate.Text
        Form1.Timer1.Start()

        tmp_fft_samples = ComboBox_FFT_Samples.Text
        old_fft_exp_sampels = Form1.fft_exp_sampels

        Form1.fft_exp_sampels = 0

        ' Derives the exponent by halving until the count is at most 512, e.g. 2048 -> 1024 -> 512
        ' gives 2; 512 or fewer gives 0.
        Do While tmp_fft_samples > 512

            tmp_fft_samples = tmp_fft_samples >> 1
            Form1.fft_exp_sampels += 1

        Loop

        ' The FFT is only rebuilt when the exponent actually changed.
        If old_fft_exp_sampels <> Form1.fft_exp_sampels Then

            Form1.TimeLineData(3) = 1

            Form1.fft_init()
            Form1.fft_init_values()
            Form1.fft_on = Not Form1.fft_on
            Form1.set_fft()

            ' Recalculates the spectrum from the current data with the new size.
            Call FFT.Calculate_fft(Form1.ldDat, Form1.ldDatFFT, Form1.TrackBar_ldfft_0Pkt.Value, Form1.ldmaxvalue, Form1.ldsmax)

        End If

        Form1.UssGr_corr = TextBox_UssGraphik.Text
        Form1.ToolTip = CheckBox_Hinweise.Checked

        'Registry Eintrag anlegen/verändern
        scope.WriteRegEntry("Options", "Timer-Interval", TextBox_Wiederholrate.Text)
        ' The registry stores the exponent, not the sample count.
        scope.WriteRegEntry("Options", "FFT-exp", Form1.fft_exp_sampels)
        scope.WriteRegEntry("Options", "Uss-corr", TextBox_Uss.Text)
        scope.WriteRegEntry("Options", "UssGraph-corr", Form1.UssGr_corr)
        scope.WriteRegEntry("Options", "ToolTip", Form1.ToolTip)
        'END: Registry Eintrag anlegen/verändern

        If TextBox_Uss.Text = 0 Then
            Form1.Uss_corr = 1
            Form1.Uss_Visible = False
        Else
            Form1.Uss_corr = TextBox_Uss.Text
            Form1.Uss_Visible = True
        End If

        ' Setting DialogResult lets the caller of ShowDialog tell OK from Cancel.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        ' Undoes any tooltip change made with the checkbox, since Form1.ToolTip still holds the
        ' saved state.
        Form1.visible_ToolTip(Form1.ToolTip)
        Farben.visible_ToolTip(Form1.ToolTip)
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
