<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Farben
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
        Me.Accept_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox_FFT = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_FFT_Frequenz = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_FFT_Zeitlinie = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_FFT_Skala = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_FFT_Frequenz = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_FFT_Zeitlinie = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_FFT_Skala = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_Uss = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Messpunkte = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Triggerpunkt = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Zeitlinie2 = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Zeitlinie1 = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Uss = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Messpunkte = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Triggerpunkt = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Zeitlinie2 = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Zeitlinie1 = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Gitter = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_Graph = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Gitter = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_Hintergrund = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Graph = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_Hintergrund = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip_Color_Uss = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_ldGraph = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldGraph = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_ldUss = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_ldMesspunkte = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_ldTriggerpunkt = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldUss = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldMesspunkte = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldTriggerpunkt = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.PB_Dr_ldFFT_Frequenz = New System.Windows.Forms.PictureBox()
        Me.PB_Dr_ldFFT_Skala = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldFFT_Frequenz = New System.Windows.Forms.PictureBox()
        Me.PB_Sc_ldFFT_Skala = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox_FFT.SuspendLayout()
        CType(Me.PB_Dr_FFT_Frequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_FFT_Zeitlinie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_FFT_Skala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_FFT_Frequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_FFT_Zeitlinie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_FFT_Skala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PB_Dr_Uss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Messpunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Triggerpunkt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Zeitlinie2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Zeitlinie1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Uss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Messpunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Triggerpunkt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Zeitlinie2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Zeitlinie1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Gitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PB_Dr_Graph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Gitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_Hintergrund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Graph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_Hintergrund, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PB_Dr_ldGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PB_Dr_ldUss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_ldMesspunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_ldTriggerpunkt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldUss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldMesspunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldTriggerpunkt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PB_Dr_ldFFT_Frequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Dr_ldFFT_Skala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldFFT_Frequenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Sc_ldFFT_Skala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Accept_Button, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(24, 426)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(250, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.AutoSize = True
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(71, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AutoSize = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(86, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(71, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Accept_Button
        '
        Me.Accept_Button.AutoSize = True
        Me.Accept_Button.Location = New System.Drawing.Point(169, 3)
        Me.Accept_Button.Name = "Accept_Button"
        Me.Accept_Button.Size = New System.Drawing.Size(78, 23)
        Me.Accept_Button.TabIndex = 2
        Me.Accept_Button.Text = "Übernehmen"
        Me.Accept_Button.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Hintergrund"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Gitter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Messpunkte"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Zeitline 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Zeitline 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Triggerpunkt"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Frequenz"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Zeitline"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Uss"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Skala"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(103, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Scope"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(172, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Druck"
        '
        'GroupBox_FFT
        '
        Me.GroupBox_FFT.Controls.Add(Me.PB_Dr_FFT_Frequenz)
        Me.GroupBox_FFT.Controls.Add(Me.PB_Dr_FFT_Zeitlinie)
        Me.GroupBox_FFT.Controls.Add(Me.PB_Dr_FFT_Skala)
        Me.GroupBox_FFT.Controls.Add(Me.PB_Sc_FFT_Frequenz)
        Me.GroupBox_FFT.Controls.Add(Me.PB_Sc_FFT_Zeitlinie)
        Me.GroupBox_FFT.Controls.Add(Me.PB_Sc_FFT_Skala)
        Me.GroupBox_FFT.Controls.Add(Me.Label10)
        Me.GroupBox_FFT.Controls.Add(Me.Label8)
        Me.GroupBox_FFT.Controls.Add(Me.Label7)
        Me.GroupBox_FFT.Location = New System.Drawing.Point(12, 290)
        Me.GroupBox_FFT.Name = "GroupBox_FFT"
        Me.GroupBox_FFT.Size = New System.Drawing.Size(216, 106)
        Me.GroupBox_FFT.TabIndex = 13
        Me.GroupBox_FFT.TabStop = False
        Me.GroupBox_FFT.Text = "FFT"
        '
        'PB_Dr_FFT_Frequenz
        '
        Me.PB_Dr_FFT_Frequenz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_FFT_Frequenz.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_FFT_Frequenz.Name = "PB_Dr_FFT_Frequenz"
        Me.PB_Dr_FFT_Frequenz.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_FFT_Frequenz.TabIndex = 25
        Me.PB_Dr_FFT_Frequenz.TabStop = False
        '
        'PB_Dr_FFT_Zeitlinie
        '
        Me.PB_Dr_FFT_Zeitlinie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_FFT_Zeitlinie.Location = New System.Drawing.Point(163, 47)
        Me.PB_Dr_FFT_Zeitlinie.Name = "PB_Dr_FFT_Zeitlinie"
        Me.PB_Dr_FFT_Zeitlinie.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_FFT_Zeitlinie.TabIndex = 24
        Me.PB_Dr_FFT_Zeitlinie.TabStop = False
        '
        'PB_Dr_FFT_Skala
        '
        Me.PB_Dr_FFT_Skala.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_FFT_Skala.Location = New System.Drawing.Point(163, 21)
        Me.PB_Dr_FFT_Skala.Name = "PB_Dr_FFT_Skala"
        Me.PB_Dr_FFT_Skala.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_FFT_Skala.TabIndex = 23
        Me.PB_Dr_FFT_Skala.TabStop = False
        '
        'PB_Sc_FFT_Frequenz
        '
        Me.PB_Sc_FFT_Frequenz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_FFT_Frequenz.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_FFT_Frequenz.Name = "PB_Sc_FFT_Frequenz"
        Me.PB_Sc_FFT_Frequenz.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_FFT_Frequenz.TabIndex = 22
        Me.PB_Sc_FFT_Frequenz.TabStop = False
        '
        'PB_Sc_FFT_Zeitlinie
        '
        Me.PB_Sc_FFT_Zeitlinie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_FFT_Zeitlinie.Location = New System.Drawing.Point(94, 47)
        Me.PB_Sc_FFT_Zeitlinie.Name = "PB_Sc_FFT_Zeitlinie"
        Me.PB_Sc_FFT_Zeitlinie.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_FFT_Zeitlinie.TabIndex = 21
        Me.PB_Sc_FFT_Zeitlinie.TabStop = False
        '
        'PB_Sc_FFT_Skala
        '
        Me.PB_Sc_FFT_Skala.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_FFT_Skala.Location = New System.Drawing.Point(94, 21)
        Me.PB_Sc_FFT_Skala.Name = "PB_Sc_FFT_Skala"
        Me.PB_Sc_FFT_Skala.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_FFT_Skala.TabIndex = 20
        Me.PB_Sc_FFT_Skala.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PB_Dr_Uss)
        Me.GroupBox1.Controls.Add(Me.PB_Dr_Messpunkte)
        Me.GroupBox1.Controls.Add(Me.PB_Dr_Triggerpunkt)
        Me.GroupBox1.Controls.Add(Me.PB_Dr_Zeitlinie2)
        Me.GroupBox1.Controls.Add(Me.PB_Dr_Zeitlinie1)
        Me.GroupBox1.Controls.Add(Me.PB_Sc_Uss)
        Me.GroupBox1.Controls.Add(Me.PB_Sc_Messpunkte)
        Me.GroupBox1.Controls.Add(Me.PB_Sc_Triggerpunkt)
        Me.GroupBox1.Controls.Add(Me.PB_Sc_Zeitlinie2)
        Me.GroupBox1.Controls.Add(Me.PB_Sc_Zeitlinie1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 130)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 154)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scope"
        '
        'PB_Dr_Uss
        '
        Me.PB_Dr_Uss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Uss.Location = New System.Drawing.Point(163, 125)
        Me.PB_Dr_Uss.Name = "PB_Dr_Uss"
        Me.PB_Dr_Uss.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Uss.TabIndex = 29
        Me.PB_Dr_Uss.TabStop = False
        '
        'PB_Dr_Messpunkte
        '
        Me.PB_Dr_Messpunkte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Messpunkte.Location = New System.Drawing.Point(163, 99)
        Me.PB_Dr_Messpunkte.Name = "PB_Dr_Messpunkte"
        Me.PB_Dr_Messpunkte.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Messpunkte.TabIndex = 28
        Me.PB_Dr_Messpunkte.TabStop = False
        '
        'PB_Dr_Triggerpunkt
        '
        Me.PB_Dr_Triggerpunkt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Triggerpunkt.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_Triggerpunkt.Name = "PB_Dr_Triggerpunkt"
        Me.PB_Dr_Triggerpunkt.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Triggerpunkt.TabIndex = 27
        Me.PB_Dr_Triggerpunkt.TabStop = False
        '
        'PB_Dr_Zeitlinie2
        '
        Me.PB_Dr_Zeitlinie2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Zeitlinie2.Location = New System.Drawing.Point(163, 47)
        Me.PB_Dr_Zeitlinie2.Name = "PB_Dr_Zeitlinie2"
        Me.PB_Dr_Zeitlinie2.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Zeitlinie2.TabIndex = 26
        Me.PB_Dr_Zeitlinie2.TabStop = False
        '
        'PB_Dr_Zeitlinie1
        '
        Me.PB_Dr_Zeitlinie1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Zeitlinie1.Location = New System.Drawing.Point(163, 21)
        Me.PB_Dr_Zeitlinie1.Name = "PB_Dr_Zeitlinie1"
        Me.PB_Dr_Zeitlinie1.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Zeitlinie1.TabIndex = 25
        Me.PB_Dr_Zeitlinie1.TabStop = False
        '
        'PB_Sc_Uss
        '
        Me.PB_Sc_Uss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Uss.Location = New System.Drawing.Point(94, 125)
        Me.PB_Sc_Uss.Name = "PB_Sc_Uss"
        Me.PB_Sc_Uss.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Uss.TabIndex = 24
        Me.PB_Sc_Uss.TabStop = False
        '
        'PB_Sc_Messpunkte
        '
        Me.PB_Sc_Messpunkte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Messpunkte.Location = New System.Drawing.Point(94, 99)
        Me.PB_Sc_Messpunkte.Name = "PB_Sc_Messpunkte"
        Me.PB_Sc_Messpunkte.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Messpunkte.TabIndex = 23
        Me.PB_Sc_Messpunkte.TabStop = False
        '
        'PB_Sc_Triggerpunkt
        '
        Me.PB_Sc_Triggerpunkt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Triggerpunkt.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_Triggerpunkt.Name = "PB_Sc_Triggerpunkt"
        Me.PB_Sc_Triggerpunkt.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Triggerpunkt.TabIndex = 22
        Me.PB_Sc_Triggerpunkt.TabStop = False
        '
        'PB_Sc_Zeitlinie2
        '
        Me.PB_Sc_Zeitlinie2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Zeitlinie2.Location = New System.Drawing.Point(94, 47)
        Me.PB_Sc_Zeitlinie2.Name = "PB_Sc_Zeitlinie2"
        Me.PB_Sc_Zeitlinie2.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Zeitlinie2.TabIndex = 21
        Me.PB_Sc_Zeitlinie2.TabStop = False
        '
        'PB_Sc_Zeitlinie1
        '
        Me.PB_Sc_Zeitlinie1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Zeitlinie1.Location = New System.Drawing.Point(94, 21)
        Me.PB_Sc_Zeitlinie1.Name = "PB_Sc_Zeitlinie1"
        Me.PB_Sc_Zeitlinie1.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Zeitlinie1.TabIndex = 20
        Me.PB_Sc_Zeitlinie1.TabStop = False
        '
        'PB_Sc_Gitter
        '
        Me.PB_Sc_Gitter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Gitter.Location = New System.Drawing.Point(94, 47)
        Me.PB_Sc_Gitter.Name = "PB_Sc_Gitter"
        Me.PB_Sc_Gitter.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Gitter.TabIndex = 19
        Me.PB_Sc_Gitter.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PB_Dr_Graph)
        Me.GroupBox2.Controls.Add(Me.PB_Dr_Gitter)
        Me.GroupBox2.Controls.Add(Me.PB_Dr_Hintergrund)
        Me.GroupBox2.Controls.Add(Me.PB_Sc_Graph)
        Me.GroupBox2.Controls.Add(Me.PB_Sc_Hintergrund)
        Me.GroupBox2.Controls.Add(Me.PB_Sc_Gitter)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 105)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Allgemein"
        '
        'PB_Dr_Graph
        '
        Me.PB_Dr_Graph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Graph.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_Graph.Name = "PB_Dr_Graph"
        Me.PB_Dr_Graph.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Graph.TabIndex = 24
        Me.PB_Dr_Graph.TabStop = False
        '
        'PB_Dr_Gitter
        '
        Me.PB_Dr_Gitter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Gitter.Location = New System.Drawing.Point(163, 47)
        Me.PB_Dr_Gitter.Name = "PB_Dr_Gitter"
        Me.PB_Dr_Gitter.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Gitter.TabIndex = 23
        Me.PB_Dr_Gitter.TabStop = False
        '
        'PB_Dr_Hintergrund
        '
        Me.PB_Dr_Hintergrund.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_Hintergrund.Location = New System.Drawing.Point(163, 21)
        Me.PB_Dr_Hintergrund.Name = "PB_Dr_Hintergrund"
        Me.PB_Dr_Hintergrund.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_Hintergrund.TabIndex = 22
        Me.PB_Dr_Hintergrund.TabStop = False
        '
        'PB_Sc_Graph
        '
        Me.PB_Sc_Graph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Graph.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_Graph.Name = "PB_Sc_Graph"
        Me.PB_Sc_Graph.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Graph.TabIndex = 21
        Me.PB_Sc_Graph.TabStop = False
        '
        'PB_Sc_Hintergrund
        '
        Me.PB_Sc_Hintergrund.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_Hintergrund.Location = New System.Drawing.Point(94, 21)
        Me.PB_Sc_Hintergrund.Name = "PB_Sc_Hintergrund"
        Me.PB_Sc_Hintergrund.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_Hintergrund.TabIndex = 20
        Me.PB_Sc_Hintergrund.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Graph"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Controls.Add(Me.GroupBox1)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.GroupBox_FFT)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(236, 405)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        '
        'ToolTip_Color_Uss
        '
        Me.ToolTip_Color_Uss.AutomaticDelay = 5
        Me.ToolTip_Color_Uss.AutoPopDelay = 5000
        Me.ToolTip_Color_Uss.InitialDelay = 5
        Me.ToolTip_Color_Uss.ReshowDelay = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Location = New System.Drawing.Point(254, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(236, 405)
        Me.GroupBox3.TabIndex = 32
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "geladener Graph"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PB_Dr_ldGraph)
        Me.GroupBox4.Controls.Add(Me.PB_Sc_ldGraph)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 105)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Allgemein"
        '
        'PB_Dr_ldGraph
        '
        Me.PB_Dr_ldGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldGraph.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_ldGraph.Name = "PB_Dr_ldGraph"
        Me.PB_Dr_ldGraph.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldGraph.TabIndex = 24
        Me.PB_Dr_ldGraph.TabStop = False
        '
        'PB_Sc_ldGraph
        '
        Me.PB_Sc_ldGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldGraph.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_ldGraph.Name = "PB_Sc_ldGraph"
        Me.PB_Sc_ldGraph.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldGraph.TabIndex = 21
        Me.PB_Sc_ldGraph.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Graph"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PB_Dr_ldUss)
        Me.GroupBox6.Controls.Add(Me.PB_Dr_ldMesspunkte)
        Me.GroupBox6.Controls.Add(Me.PB_Dr_ldTriggerpunkt)
        Me.GroupBox6.Controls.Add(Me.PB_Sc_ldUss)
        Me.GroupBox6.Controls.Add(Me.PB_Sc_ldMesspunkte)
        Me.GroupBox6.Controls.Add(Me.PB_Sc_ldTriggerpunkt)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 130)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 154)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Scope"
        '
        'PB_Dr_ldUss
        '
        Me.PB_Dr_ldUss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldUss.Location = New System.Drawing.Point(163, 125)
        Me.PB_Dr_ldUss.Name = "PB_Dr_ldUss"
        Me.PB_Dr_ldUss.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldUss.TabIndex = 29
        Me.PB_Dr_ldUss.TabStop = False
        '
        'PB_Dr_ldMesspunkte
        '
        Me.PB_Dr_ldMesspunkte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldMesspunkte.Location = New System.Drawing.Point(163, 99)
        Me.PB_Dr_ldMesspunkte.Name = "PB_Dr_ldMesspunkte"
        Me.PB_Dr_ldMesspunkte.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldMesspunkte.TabIndex = 28
        Me.PB_Dr_ldMesspunkte.TabStop = False
        '
        'PB_Dr_ldTriggerpunkt
        '
        Me.PB_Dr_ldTriggerpunkt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldTriggerpunkt.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_ldTriggerpunkt.Name = "PB_Dr_ldTriggerpunkt"
        Me.PB_Dr_ldTriggerpunkt.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldTriggerpunkt.TabIndex = 27
        Me.PB_Dr_ldTriggerpunkt.TabStop = False
        '
        'PB_Sc_ldUss
        '
        Me.PB_Sc_ldUss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldUss.Location = New System.Drawing.Point(94, 125)
        Me.PB_Sc_ldUss.Name = "PB_Sc_ldUss"
        Me.PB_Sc_ldUss.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldUss.TabIndex = 24
        Me.PB_Sc_ldUss.TabStop = False
        '
        'PB_Sc_ldMesspunkte
        '
        Me.PB_Sc_ldMesspunkte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldMesspunkte.Location = New System.Drawing.Point(94, 99)
        Me.PB_Sc_ldMesspunkte.Name = "PB_Sc_ldMesspunkte"
        Me.PB_Sc_ldMesspunkte.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldMesspunkte.TabIndex = 23
        Me.PB_Sc_ldMesspunkte.TabStop = False
        '
        'PB_Sc_ldTriggerpunkt
        '
        Me.PB_Sc_ldTriggerpunkt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldTriggerpunkt.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_ldTriggerpunkt.Name = "PB_Sc_ldTriggerpunkt"
        Me.PB_Sc_ldTriggerpunkt.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldTriggerpunkt.TabIndex = 22
        Me.PB_Sc_ldTriggerpunkt.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Triggerpunkt"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Messpunkte"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Uss"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(172, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Druck"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PB_Dr_ldFFT_Frequenz)
        Me.GroupBox7.Controls.Add(Me.PB_Dr_ldFFT_Skala)
        Me.GroupBox7.Controls.Add(Me.PB_Sc_ldFFT_Frequenz)
        Me.GroupBox7.Controls.Add(Me.PB_Sc_ldFFT_Skala)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 290)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(216, 106)
        Me.GroupBox7.TabIndex = 13
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "FFT"
        '
        'PB_Dr_ldFFT_Frequenz
        '
        Me.PB_Dr_ldFFT_Frequenz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldFFT_Frequenz.Location = New System.Drawing.Point(163, 73)
        Me.PB_Dr_ldFFT_Frequenz.Name = "PB_Dr_ldFFT_Frequenz"
        Me.PB_Dr_ldFFT_Frequenz.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldFFT_Frequenz.TabIndex = 25
        Me.PB_Dr_ldFFT_Frequenz.TabStop = False
        '
        'PB_Dr_ldFFT_Skala
        '
        Me.PB_Dr_ldFFT_Skala.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Dr_ldFFT_Skala.Location = New System.Drawing.Point(163, 21)
        Me.PB_Dr_ldFFT_Skala.Name = "PB_Dr_ldFFT_Skala"
        Me.PB_Dr_ldFFT_Skala.Size = New System.Drawing.Size(40, 20)
        Me.PB_Dr_ldFFT_Skala.TabIndex = 23
        Me.PB_Dr_ldFFT_Skala.TabStop = False
        '
        'PB_Sc_ldFFT_Frequenz
        '
        Me.PB_Sc_ldFFT_Frequenz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldFFT_Frequenz.Location = New System.Drawing.Point(94, 73)
        Me.PB_Sc_ldFFT_Frequenz.Name = "PB_Sc_ldFFT_Frequenz"
        Me.PB_Sc_ldFFT_Frequenz.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldFFT_Frequenz.TabIndex = 22
        Me.PB_Sc_ldFFT_Frequenz.TabStop = False
        '
        'PB_Sc_ldFFT_Skala
        '
        Me.PB_Sc_ldFFT_Skala.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Sc_ldFFT_Skala.Location = New System.Drawing.Point(94, 21)
        Me.PB_Sc_ldFFT_Skala.Name = "PB_Sc_ldFFT_Skala"
        Me.PB_Sc_ldFFT_Skala.Size = New System.Drawing.Size(40, 20)
        Me.PB_Sc_ldFFT_Skala.TabIndex = 20
        Me.PB_Sc_ldFFT_Skala.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Skala"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 76)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Frequenz"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(103, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Scope"
        '
        'Farben
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(501, 467)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Farben"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Farben"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox_FFT.ResumeLayout(False)
        Me.GroupBox_FFT.PerformLayout()
        CType(Me.PB_Dr_FFT_Frequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_FFT_Zeitlinie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_FFT_Skala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_FFT_Frequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_FFT_Zeitlinie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_FFT_Skala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PB_Dr_Uss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Messpunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Triggerpunkt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Zeitlinie2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Zeitlinie1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Uss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Messpunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Triggerpunkt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Zeitlinie2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Zeitlinie1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Gitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PB_Dr_Graph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Gitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_Hintergrund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Graph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_Hintergrund, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PB_Dr_ldGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PB_Dr_ldUss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_ldMesspunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_ldTriggerpunkt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldUss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldMesspunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldTriggerpunkt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PB_Dr_ldFFT_Frequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Dr_ldFFT_Skala, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldFFT_Frequenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Sc_ldFFT_Skala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_FFT As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PB_Sc_Gitter As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Hintergrund As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Zeitlinie2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Zeitlinie1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Graph As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_FFT_Skala As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_FFT_Frequenz As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_FFT_Zeitlinie As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_FFT_Skala As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Uss As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Messpunkte As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Triggerpunkt As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Zeitlinie2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Zeitlinie1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Uss As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Messpunkte As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_Triggerpunkt As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Graph As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Gitter As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_Hintergrund As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_FFT_Frequenz As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_FFT_Zeitlinie As System.Windows.Forms.PictureBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Accept_Button As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Color_Uss As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PB_Dr_ldGraph As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldGraph As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PB_Dr_ldUss As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_ldMesspunkte As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_ldTriggerpunkt As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldUss As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldMesspunkte As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldTriggerpunkt As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents PB_Dr_ldFFT_Frequenz As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Dr_ldFFT_Skala As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldFFT_Frequenz As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Sc_ldFFT_Skala As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
End Class
