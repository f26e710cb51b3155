<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Optionen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_FFT_Samples = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_UssGraphik = New System.Windows.Forms.TextBox()
        Me.TextBox_Uss = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox_Hinweise = New System.Windows.Forms.CheckBox()
        Me.TextBox_Wiederholrate = New System.Windows.Forms.TextBox()
        Me.ToolTip_Wiederholrate = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_Uss = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_UssGraphik = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip_FFT_Samples = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(16, 189)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wiederholrate"
        '
        'ComboBox_FFT_Samples
        '
        Me.ComboBox_FFT_Samples.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_FFT_Samples.FormattingEnabled = True
        Me.ComboBox_FFT_Samples.Items.AddRange(New Object() {"512", "1024", "2048", "4096", "8192", "16384"})
        Me.ComboBox_FFT_Samples.Location = New System.Drawing.Point(97, 41)
        Me.ComboBox_FFT_Samples.Name = "ComboBox_FFT_Samples"
        Me.ComboBox_FFT_Samples.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox_FFT_Samples.Size = New System.Drawing.Size(52, 21)
        Me.ComboBox_FFT_Samples.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "FFT-Samples"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_UssGraphik)
        Me.GroupBox1.Controls.Add(Me.TextBox_Uss)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 75)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "U-Korrektur"
        '
        'TextBox_UssGraphik
        '
        Me.TextBox_UssGraphik.Location = New System.Drawing.Point(85, 45)
        Me.TextBox_UssGraphik.MaxLength = 8
        Me.TextBox_UssGraphik.Name = "TextBox_UssGraphik"
        Me.TextBox_UssGraphik.Size = New System.Drawing.Size(52, 20)
        Me.TextBox_UssGraphik.TabIndex = 10
        Me.TextBox_UssGraphik.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Uss
        '
        Me.TextBox_Uss.Location = New System.Drawing.Point(85, 19)
        Me.TextBox_Uss.MaxLength = 8
        Me.TextBox_Uss.Name = "TextBox_Uss"
        Me.TextBox_Uss.Size = New System.Drawing.Size(52, 20)
        Me.TextBox_Uss.TabIndex = 9
        Me.TextBox_Uss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Uss Graphik"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Uss"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(150, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "ms"
        '
        'CheckBox_Hinweise
        '
        Me.CheckBox_Hinweise.AutoSize = True
        Me.CheckBox_Hinweise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox_Hinweise.Location = New System.Drawing.Point(18, 155)
        Me.CheckBox_Hinweise.Name = "CheckBox_Hinweise"
        Me.CheckBox_Hinweise.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox_Hinweise.TabIndex = 7
        Me.CheckBox_Hinweise.Text = "Hinweise        "
        Me.CheckBox_Hinweise.UseVisualStyleBackColor = True
        '
        'TextBox_Wiederholrate
        '
        Me.TextBox_Wiederholrate.Location = New System.Drawing.Point(97, 15)
        Me.TextBox_Wiederholrate.MaxLength = 3
        Me.TextBox_Wiederholrate.Name = "TextBox_Wiederholrate"
        Me.TextBox_Wiederholrate.Size = New System.Drawing.Size(52, 20)
        Me.TextBox_Wiederholrate.TabIndex = 11
        Me.TextBox_Wiederholrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolTip_Wiederholrate
        '
        Me.ToolTip_Wiederholrate.AutomaticDelay = 5
        Me.ToolTip_Wiederholrate.AutoPopDelay = 5000
        Me.ToolTip_Wiederholrate.InitialDelay = 5
        Me.ToolTip_Wiederholrate.ReshowDelay = 1
        '
        'ToolTip_Uss
        '
        Me.ToolTip_Uss.AutomaticDelay = 5
        Me.ToolTip_Uss.AutoPopDelay = 5000
        Me.ToolTip_Uss.InitialDelay = 5
        Me.ToolTip_Uss.ReshowDelay = 1
        '
        'ToolTip_UssGraphik
        '
        Me.ToolTip_UssGraphik.AutomaticDelay = 5
        Me.ToolTip_UssGraphik.AutoPopDelay = 5000
        Me.ToolTip_UssGraphik.InitialDelay = 5
        Me.ToolTip_UssGraphik.ReshowDelay = 1
        '
        'ToolTip_FFT_Samples
        '
        Me.ToolTip_FFT_Samples.AutomaticDelay = 5
        Me.ToolTip_FFT_Samples.AutoPopDelay = 5000
        Me.ToolTip_FFT_Samples.InitialDelay = 5
        Me.ToolTip_FFT_Samples.ReshowDelay = 1
        '
        'Optionen
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(187, 230)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox_Wiederholrate)
        Me.Controls.Add(Me.CheckBox_Hinweise)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox_FFT_Samples)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Optionen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Optionen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_FFT_Samples As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Hinweise As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_UssGraphik As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Uss As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Wiederholrate As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip_Wiederholrate As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_Uss As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_UssGraphik As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip_FFT_Samples As System.Windows.Forms.ToolTip

End Class
