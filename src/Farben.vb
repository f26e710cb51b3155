''' <summary>
''' Lets the user edit two parallel sets of colors, Sc and Dr, through a grid of PictureBox
''' swatches, with each set indexed by Form1's c_ constants from 0 to Form1.c_ColorEnd. On load the
''' form copies Form1.Sc_Color and Form1.Dr_Color into private working arrays, paints every swatch
''' from them and fills ColorDialog1's custom colors through scope.ReadRegEntry from section
''' "Colors". Clicking a swatch opens ColorDialog1 preset to that working color. On OK the choice is
''' stored and the swatch is repainted through DrawPB, which fills it with the set's background and
''' draws the chosen color as a thick bar. Form1 only sees the changes when Accept copies the
''' working arrays back: OK_Button does that and also saves every color, Accept_Button only applies,
''' and Cancel_Button calls Form1.Read_Colors and closes.
''' </summary>
Public Class Farben
    ''' <summary>
    ''' Dim BenutzerFarben(15) gives indices 0 to 15, so 16 custom colors are loaded, passed to
    ''' ColorDialog1 and written back, and every loop over them runs 0 To AnzBenFarben.
    ''' </summary>
    Const AnzBenFarben As Integer = 15 ' Anzahl benutzerdefinierte Farben -1

    ''' <summary>
    ''' Working copy of the Sc colors, indexed by Form1's c_ constants; VB array bounds make it
    ''' Form1.c_ColorEnd + 1 entries long, matching the 0 To Form1.c_ColorEnd loops. Click handlers
    ''' change only this array, so Form1 keeps its own colors until Accept runs.
    ''' </summary>
    Dim tmp_Sc_Color(Form1.c_ColorEnd) As Color
    ''' <summary>
    ''' Working copy of the Dr colors, using the same indices as tmp_Sc_Color, so one constant such
    ''' as Form1.c_Graph addresses the matching entry in both sets; the Drucker region handlers edit
    ''' it, and only Accept copies it back.
    ''' </summary>
    Dim tmp_Dr_Color(Form1.c_ColorEnd) As Color
    ''' <summary>
    ''' Integer custom colors in the form ColorDialog1.CustomColors takes; filled on load from
    ''' entries CD_Custom0 to CD_Custom15 and replaced by the dialog's array in OK_Button_Click
    ''' before those entries are written again.
    ''' </summary>
    Dim BenutzerFarben(AnzBenFarben) As Integer

    ''' <summary>
    ''' The working arrays must be filled before set_PB_Sc_BackColor and set_PB_Dr_BackColor run,
    ''' because DrawPB takes every color it shows from them. Custom colors are loaded last, still
    ''' before any swatch can be clicked to open ColorDialog1.
    ''' </summary>
    Private Sub Farben_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the PB_Dr_Uss swatch gets this hint, which says its color is also used for text,
        ' the horizontal line and the time line; it shows only while ToolTip_Color_Uss is active.
        ToolTip_Color_Uss.SetToolTip(PB_Dr_Uss, "Auch Farbe für Text:" & vbNewLine & "Horizontal und" & vbNewLine & "Zeitlinie")
        ' Takes the on or off setting from Form1.ToolTip; visible_ToolTip is public, so the
        ' setting can also be changed while this form is open.
        Call visible_ToolTip(Form1.ToolTip)
        Dim tmp As Short

        ' Copies entry by entry into this form's own arrays, so edits here leave Form1.Sc_Color
        ' and Form1.Dr_Color untouched until Accept; Color is a structure, so each entry is an
        ' independent value.
        For tmp = 0 To Form1.c_ColorEnd
            tmp_Sc_Color(tmp) = Form1.Sc_Color(tmp)
            tmp_Dr_Color(tmp) = Form1.Dr_Color(tmp)
        Next

        ' Paints all Sc swatches, then all Dr swatches, from the working copies just made.
        Call set_PB_Sc_BackColor()
        Call set_PB_Dr_BackColor()

        ' Reads CD_Custom0 through CD_Custom15 from section "Colors", passing "16777215" as the
        ' third argument; each result is stored into an Integer element, so it has to convert to a
        ' whole number.
        For tmp = 0 To AnzBenFarben
            BenutzerFarben(tmp) = scope.ReadRegEntry("Colors", "CD_Custom" & tmp, "16777215")
        Next
        ' Hands the 16 loaded values to the dialog so they appear as its custom colors in every
        ' picker opened from this form.
        ColorDialog1.CustomColors = BenutzerFarben
    End Sub

    ''' <summary>
    ''' With False the hint set on PB_Dr_Uss in Farben_Load stays assigned but is not shown.
    ''' </summary>
    Public Sub visible_ToolTip(ByVal tmpToolTip As Boolean)
        ToolTip_Color_Uss.Active = tmpToolTip
    End Sub

#Region " Allgemein "

    '          Allgemein
    ' |---------------------|--------|--------
    ' Hintergrund           |[][][][]|[][][][]
    ' Gitter                |[][][][]|[][][][]
    ' Graph                 |[][][][]|[][][][]----|

    Private Sub PB_Sc_Hintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Hintergrund.Click
        ' Presets the picker with the current working background; if the dialog is cancelled,
        ' tmp_Sc_Color is left unchanged and nothing is repainted.
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Hintergrund)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Hintergrund) = ColorDialog1.Color
            ' Every Sc swatch is filled with the Sc background, so all of them are repainted, not
            ' just this one; the Dr swatches use their own background and are not touched.
            Call set_PB_Sc_BackColor()
        End If
    End Sub

    ''' <summary>
    ''' Repaints every Sc swatch from tmp_Sc_Color: each call fills with the Sc background and,
    ''' except for the background swatch itself, draws that entry's color as a bar. A new color
    ''' index needs a line here, one in set_PB_Dr_BackColor and a click handler in each region.
    ''' </summary>
    Private Sub set_PB_Sc_BackColor()
        ' Nothing passed for a Color parameter becomes Color.Empty, which DrawPB treats as no
        ' line, so this swatch shows the background alone.
        DrawPB(PB_Sc_Hintergrund, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), Nothing)
        ' Each DrawPB call gets a new SolidBrush because DrawPB disposes the brush it receives;
        ' one brush cannot be shared across these lines.
        DrawPB(PB_Sc_Gitter, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Gitter))
        DrawPB(PB_Sc_Graph, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Graph))

        DrawPB(PB_Sc_Zeitlinie1, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Zeitlinie1))
        DrawPB(PB_Sc_Zeitlinie2, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Zeitlinie2))
        DrawPB(PB_Sc_Triggerpunkt, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Triggerpunkt))
        DrawPB(PB_Sc_Messpunkte, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Messpunkte))
        DrawPB(PB_Sc_Uss, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Uss))

        DrawPB(PB_Sc_FFT_Skala, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Skala))
        DrawPB(PB_Sc_FFT_Zeitlinie, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Zeitlinie))
        DrawPB(PB_Sc_FFT_Frequenz, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Frequenz))

        DrawPB(PB_Sc_ldGraph, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldGraph))

        DrawPB(PB_Sc_ldTriggerpunkt, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldTriggerpunkt))
        DrawPB(PB_Sc_ldMesspunkte, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldMesspunkte))
        DrawPB(PB_Sc_ldUss, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldUss))

        DrawPB(PB_Sc_ldFFT_Skala, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldFFT_Skala))
        DrawPB(PB_Sc_ldFFT_Frequenz, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldFFT_Frequenz))
    End Sub

    ''' <summary>
    ''' Same pattern as every swatch handler below: preset ColorDialog1 to the working entry, show
    ''' it modally, and only on OK store the choice and redraw this one swatch over the current Sc
    ''' background.
    ''' </summary>
    Private Sub PB_Sc_Gitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Gitter.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Gitter)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Gitter) = ColorDialog1.Color
            ' Only this swatch is repainted, since no other swatch draws the grid color.
            DrawPB(PB_Sc_Gitter, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Gitter))
        End If
    End Sub

    ''' <summary>
    ''' The graph color is at Form1.c_Graph; the loaded-graph color is a separate index,
    ''' Form1.c_ldGraph, with its own swatch and handler.
    ''' </summary>
    Private Sub PB_Sc_Graph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Graph.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Graph)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Graph) = ColorDialog1.Color
            DrawPB(PB_Sc_Graph, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Graph))
        End If
    End Sub

#End Region

#Region " Scope "

    '          Scope
    ' |--------------------|--------|--------
    ' Zeitlinie1           |[][][][]|[][][][]
    ' Zeitlinie2           |[][][][]|[][][][]
    ' Triggerpunkt         |[][][][]|[][][][]
    ' Messpunkte           |[][][][]|[][][][]
    ' Uss                  |[][][][]|[][][][]

    '          FFT
    ' |--------------------|--------|--------
    ' FFT Skala            |[][][][]|[][][][]
    ' FFT Zeitlinie        |[][][][]|[][][][]
    ' FFT Frequenz         |[][][][]|[][][][]

    ' |--------------------|--------|--------
    ' geladener Graph      |[][][][]|[][][][]

    '          Uss
    ' |--------------------|--------|--------
    ' geladener Trigger    |[][][][]|[][][][]
    ' geladene Messpunkte  |[][][][]|[][][][]
    ' geladener Uss        |[][][][]|[][][][]

    Private Sub PB_Sc_Zeitlinie1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Zeitlinie1.Click
        ' Zeitlinie1 and Zeitlinie2 are separate indices with separate swatches, so changing one
        ' leaves the other's entry and picture unchanged.
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Zeitlinie1)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Zeitlinie1) = ColorDialog1.Color
            DrawPB(PB_Sc_Zeitlinie1, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Zeitlinie1))
        End If
    End Sub

    Private Sub PB_Sc_Zeitlinie2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Zeitlinie2.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Zeitlinie2)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Zeitlinie2) = ColorDialog1.Color
            DrawPB(PB_Sc_Zeitlinie2, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Zeitlinie2))
        End If
    End Sub

    Private Sub PB_Sc_Triggerpunkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Triggerpunkt.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Triggerpunkt)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Triggerpunkt) = ColorDialog1.Color
            DrawPB(PB_Sc_Triggerpunkt, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Triggerpunkt))
        End If
    End Sub

    Private Sub PB_Sc_Messpunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Messpunkte.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Messpunkte)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Messpunkte) = ColorDialog1.Color
            DrawPB(PB_Sc_Messpunkte, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Messpunkte))
        End If
    End Sub

    ''' <summary>
    ''' Edits the Sc Uss entry only; its Dr counterpart is PB_Dr_Uss, the swatch that carries the
    ''' tooltip.
    ''' </summary>
    Private Sub PB_Sc_Uss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_Uss.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_Uss)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_Uss) = ColorDialog1.Color
            DrawPB(PB_Sc_Uss, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_Uss))
        End If
    End Sub

    ''' <summary>
    ''' FFT scale, time line and frequency each have their own entry, while the ld variants cover
    ''' only scale and frequency, as set_PB_Sc_BackColor shows; no ldFFT time line entry is painted
    ''' or edited here.
    ''' </summary>
    Private Sub PB_Sc_FFT_Skala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_FFT_Skala.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_FFT_Skala)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_FFT_Skala) = ColorDialog1.Color
            DrawPB(PB_Sc_FFT_Skala, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Skala))
        End If
    End Sub

    Private Sub PB_Sc_FFT_Zeitlinie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_FFT_Zeitlinie.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_FFT_Zeitlinie)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_FFT_Zeitlinie) = ColorDialog1.Color
            DrawPB(PB_Sc_FFT_Zeitlinie, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Zeitlinie))
        End If
    End Sub

    Private Sub PB_Sc_FFT_Frequenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_FFT_Frequenz.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_FFT_Frequenz)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_FFT_Frequenz) = ColorDialog1.Color
            DrawPB(PB_Sc_FFT_Frequenz, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_FFT_Frequenz))
        End If
    End Sub

    '          geladener Graph
    ' |--------------------|--------|--------
    '                    | [][][] | [][][]
    Private Sub PB_Sc_ldGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldGraph.Click
        ' The ld entries are separate indices in the same array and are filled with the same Sc
        ' background as the other entries.
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldGraph)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldGraph) = ColorDialog1.Color
            DrawPB(PB_Sc_ldGraph, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldGraph))
        End If
    End Sub

    Private Sub PB_Sc_ldTriggerpunkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldTriggerpunkt.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldTriggerpunkt)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldTriggerpunkt) = ColorDialog1.Color
            DrawPB(PB_Sc_ldTriggerpunkt, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldTriggerpunkt))
        End If
    End Sub

    Private Sub PB_Sc_ldMesspunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldMesspunkte.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldMesspunkte)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldMesspunkte) = ColorDialog1.Color
            DrawPB(PB_Sc_ldMesspunkte, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldMesspunkte))
        End If
    End Sub

    ''' <summary>
    ''' Each ld handler writes only its own index; the pairing of swatch and Form1 constant is kept
    ''' by hand, so renaming a constant means editing both the handler and set_PB_Sc_BackColor.
    ''' </summary>
    Private Sub PB_Sc_ldUss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldUss.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldUss)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldUss) = ColorDialog1.Color
            DrawPB(PB_Sc_ldUss, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldUss))
        End If
    End Sub

    Private Sub PB_Sc_ldFFT_Skala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldFFT_Skala.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldFFT_Skala)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldFFT_Skala) = ColorDialog1.Color
            DrawPB(PB_Sc_ldFFT_Skala, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldFFT_Skala))
        End If
    End Sub

    ''' <summary>
    ''' Last Sc handler; a picked color reaches Form1.Sc_Color only through Accept.
    ''' </summary>
    Private Sub PB_Sc_ldFFT_Frequenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Sc_ldFFT_Frequenz.Click
        ColorDialog1.Color = tmp_Sc_Color(Form1.c_ldFFT_Frequenz)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Sc_Color(Form1.c_ldFFT_Frequenz) = ColorDialog1.Color
            DrawPB(PB_Sc_ldFFT_Frequenz, New SolidBrush(tmp_Sc_Color(Form1.c_Hintergrund)), tmp_Sc_Color(Form1.c_ldFFT_Frequenz))
        End If
    End Sub

#End Region

#Region " Drucker "

    '  Allgemein
    ' |---------------------|--------|--------
    ' Hintergrund           |[][][][]|[][][][]
    ' Gitter                |[][][][]|[][][][]
    ' Graph                 |[][][][]|[][][][]----|

    Private Sub PB_Dr_Hintergrund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Hintergrund.Click
        ' Counterpart of PB_Sc_Hintergrund_Click that reads and writes only tmp_Dr_Color, so the
        ' two sets can have different backgrounds.
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Hintergrund)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Hintergrund) = ColorDialog1.Color
            ' Every Dr swatch is filled with the Dr background, so all of them are repainted.
            Call set_PB_Dr_BackColor()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of set_PB_Sc_BackColor over tmp_Dr_Color with the same indices; every swatch gets the
    ''' Dr background, and only the background swatch gets no bar.
    ''' </summary>
    Private Sub set_PB_Dr_BackColor()
        DrawPB(PB_Dr_Hintergrund, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), Nothing)
        DrawPB(PB_Dr_Gitter, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Gitter))
        DrawPB(PB_Dr_Graph, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Graph))

        DrawPB(PB_Dr_Zeitlinie1, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Zeitlinie1))
        DrawPB(PB_Dr_Zeitlinie2, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Zeitlinie2))
        DrawPB(PB_Dr_Triggerpunkt, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Triggerpunkt))
        DrawPB(PB_Dr_Messpunkte, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Messpunkte))
        DrawPB(PB_Dr_Uss, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Uss))

        DrawPB(PB_Dr_FFT_Skala, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Skala))
        DrawPB(PB_Dr_FFT_Zeitlinie, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Zeitlinie))
        DrawPB(PB_Dr_FFT_Frequenz, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Frequenz))

        DrawPB(PB_Dr_ldGraph, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldGraph))

        DrawPB(PB_Dr_ldTriggerpunkt, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldTriggerpunkt))
        DrawPB(PB_Dr_ldMesspunkte, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldMesspunkte))
        DrawPB(PB_Dr_ldUss, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldUss))

        DrawPB(PB_Dr_ldFFT_Skala, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldFFT_Skala))
        DrawPB(PB_Dr_ldFFT_Frequenz, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldFFT_Frequenz))

    End Sub

    ''' <summary>
    ''' Works like PB_Sc_Gitter_Click but on tmp_Dr_Color, so the fill comes from the Dr background.
    ''' </summary>
    Private Sub PB_Dr_Gitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Gitter.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Gitter)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Gitter) = ColorDialog1.Color
            DrawPB(PB_Dr_Gitter, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Gitter))
        End If
    End Sub

    Private Sub PB_Dr_Graph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Graph.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Graph)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Graph) = ColorDialog1.Color
            DrawPB(PB_Dr_Graph, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Graph))
        End If
    End Sub

#End Region

#Region " Scope "

    '          Scope
    ' |--------------------|--------|--------
    ' Zeitlinie1           |[][][][]|[][][][]
    ' Zeitlinie2           |[][][][]|[][][][]
    ' Triggerpunkt         |[][][][]|[][][][]
    ' Messpunkte           |[][][][]|[][][][]
    ' Uss                  |[][][][]|[][][][]

    '          FFT
    ' |--------------------|--------|--------
    ' FFT Skala            |[][][][]|[][][][]
    ' FFT Zeitlinie        |[][][][]|[][][][]
    ' FFT Frequenz         |[][][][]|[][][][]

    '          geladener Graph
    ' |--------------------|--------|--------
    ' Graph                |[][][][]|[][][][]

    '          Uss
    ' |--------------------|--------|--------
    ' geladener Trigger    |[][][][]|[][][][]
    ' geladene Messpunkte  |[][][][]|[][][][]
    ' geladener Uss        |[][][][]|[][][][]

    Private Sub PB_Dr_Zeitlinie1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Zeitlinie1.Click
        ' From here on the Dr handlers repeat the Sc ones index for index, and each change stays
        ' in tmp_Dr_Color until Accept.
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Zeitlinie1)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Zeitlinie1) = ColorDialog1.Color
            DrawPB(PB_Dr_Zeitlinie1, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Zeitlinie1))
        End If
    End Sub

    Private Sub PB_Dr_Zeitlinie2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Zeitlinie2.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Zeitlinie2)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Zeitlinie2) = ColorDialog1.Color
            DrawPB(PB_Dr_Zeitlinie2, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Zeitlinie2))
        End If
    End Sub

    Private Sub PB_Dr_Triggerpunkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Triggerpunkt.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Triggerpunkt)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Triggerpunkt) = ColorDialog1.Color
            DrawPB(PB_Dr_Triggerpunkt, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Triggerpunkt))
        End If
    End Sub

    Private Sub PB_Dr_Messpunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Messpunkte.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Messpunkte)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Messpunkte) = ColorDialog1.Color
            DrawPB(PB_Dr_Messpunkte, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Messpunkte))
        End If
    End Sub

    Private Sub PB_Dr_Uss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_Uss.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_Uss)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_Uss) = ColorDialog1.Color
            DrawPB(PB_Dr_Uss, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_Uss))
        End If
    End Sub

    Private Sub PB_Dr_FFT_Skala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_FFT_Skala.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_FFT_Skala)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_FFT_Skala) = ColorDialog1.Color
            DrawPB(PB_Dr_FFT_Skala, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Skala))
        End If
    End Sub

    Private Sub PB_Dr_FFT_Zeitlinie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_FFT_Zeitlinie.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_FFT_Zeitlinie)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_FFT_Zeitlinie) = ColorDialog1.Color
            DrawPB(PB_Dr_FFT_Zeitlinie, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Zeitlinie))
        End If
    End Sub

    Private Sub PB_Dr_FFT_Frequenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_FFT_Frequenz.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_FFT_Frequenz)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_FFT_Frequenz) = ColorDialog1.Color
            DrawPB(PB_Dr_FFT_Frequenz, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_FFT_Frequenz))
        End If
    End Sub

    '          geladener Graph
    ' |--------------------|--------|--------
    '                    | [][][] | [][][]
    Private Sub PB_Dr_ldGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldGraph.Click
        ' Loaded-graph color for the Dr set, kept apart from Form1.c_Graph.
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldGraph)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldGraph) = ColorDialog1.Color
            DrawPB(PB_Dr_ldGraph, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldGraph))
        End If
    End Sub

    Private Sub PB_Dr_ldTriggerpunkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldTriggerpunkt.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldTriggerpunkt)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldTriggerpunkt) = ColorDialog1.Color
            DrawPB(PB_Dr_ldTriggerpunkt, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldTriggerpunkt))
        End If
    End Sub

    Private Sub PB_Dr_ldMesspunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldMesspunkte.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldMesspunkte)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldMesspunkte) = ColorDialog1.Color
            DrawPB(PB_Dr_ldMesspunkte, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldMesspunkte))
        End If
    End Sub

    Private Sub PB_Dr_ldUss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldUss.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldUss)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldUss) = ColorDialog1.Color
            DrawPB(PB_Dr_ldUss, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldUss))
        End If
    End Sub

    Private Sub PB_Dr_ldFFT_Skala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldFFT_Skala.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldFFT_Skala)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldFFT_Skala) = ColorDialog1.Color
            DrawPB(PB_Dr_ldFFT_Skala, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldFFT_Skala))
        End If
    End Sub

    ''' <summary>
    ''' Last Dr handler; the picked color reaches Form1.Dr_Color only through Accept.
    ''' </summary>
    Private Sub PB_Dr_ldFFT_Frequenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Dr_ldFFT_Frequenz.Click
        ColorDialog1.Color = tmp_Dr_Color(Form1.c_ldFFT_Frequenz)
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tmp_Dr_Color(Form1.c_ldFFT_Frequenz) = ColorDialog1.Color
            DrawPB(PB_Dr_ldFFT_Frequenz, New SolidBrush(tmp_Dr_Color(Form1.c_Hintergrund)), tmp_Dr_Color(Form1.c_ldFFT_Frequenz))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Copies both working arrays into Form1's arrays, index 0 to Form1.c_ColorEnd, and writes
    ''' nothing through scope; saving happens only in OK_Button_Click.
    ''' </summary>
    Private Sub Accept()
        Dim tmp As Short
        For tmp = 0 To Form1.c_ColorEnd
            Form1.Sc_Color(tmp) = tmp_Sc_Color(tmp)
            Form1.Dr_Color(tmp) = tmp_Dr_Color(tmp)
        Next
    End Sub

    ''' <summary>
    ''' Applies, saves and closes. Accept pushes the working colors into Form1 first, then each
    ''' entry is written under a key whose suffix is its color index.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tmp As Short

        Call Accept()
        ' For example, index 3 is stored as Sc_Color3 and Dr_Color3 in section "Colors", so
        ' anything reading them back must use the same numbering as Form1's c_ constants.
        For tmp = 0 To Form1.c_ColorEnd
            scope.WriteRegColor("Colors", "Sc_Color" & tmp, tmp_Sc_Color(tmp))
            scope.WriteRegColor("Colors", "Dr_Color" & tmp, tmp_Dr_Color(tmp))
        Next

        ' Takes the dialog's current custom colors, which include any the user changed in a picker
        ' opened here, and writes them under the same CD_Custom names Farben_Load reads.
        BenutzerFarben = ColorDialog1.CustomColors
        ' Runs 0 to AnzBenFarben, so the array taken from the dialog must hold at least 16
        ' entries.
        For tmp = 0 To AnzBenFarben
            scope.WriteRegEntry("Colors", "CD_Custom" & tmp, BenutzerFarben(tmp))
        Next

        ' Lets a caller that opened this form with ShowDialog see OK as the result.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Leaves the working arrays alone and calls Form1.Read_Colors before closing. Accept_Button
    ''' may already have copied working colors into Form1, and this handler does not restore those
    ''' arrays itself.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Form1.Read_Colors()
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Applies the working colors to Form1 without saving and without closing, so the user can keep
    ''' editing.
    ''' </summary>
    Private Sub Accept_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept_Button.Click
        Call Accept()
    End Sub

    ' PBx = PictureBox   ( ByVal PBx As System.Windows.Forms.PictureBox)
    ' BackBrush für Hintergrund Füllbrush  ( ByVal BackBrush As System.Drawing.SolidBrush)
    ' Front Farbe der horizontalen Linie auch für den Text verwendet wird ( ByVal LineColor As System.Drawing.Color) 
    ' Falls eine Farbe für die Linie vorhanden ist, dann wir eine dicke Linie gezeichet
    Private Sub DrawPB(ByVal PBx As System.Windows.Forms.PictureBox, ByVal BackBrush As System.Drawing.SolidBrush, ByVal LineColor As System.Drawing.Color)
        ' A new bitmap the size of the PictureBox is made on every call and replaces the previous
        ' image, which is freed. Width and Height are the outer size, including the Fixed3D border.
        Dim b As New Bitmap(PBx.Width, PBx.Height)
        ' Keeps the previous image so it can be freed once the new bitmap is in place.
        Dim alt As Image = PBx.Image

        ' Assigning first and disposing afterwards means the PictureBox never holds a disposed
        ' image; on the first call alt is Nothing and nothing is freed.
        PBx.Image = b
        If alt IsNot Nothing Then alt.Dispose()
        ' Drawing goes into the bitmap, not onto the control, so it stays in PBx.Image and is
        ' shown again whenever the control repaints.
        Dim g As Graphics = Graphics.FromImage(b)
        ' Fills the whole bitmap, since bitmap and rectangle both use PBx.Width and PBx.Height.
        g.FillRectangle(BackBrush, 0, 0, PBx.Width, PBx.Height)

        ' Color.Empty, which is what Nothing becomes, marks the background swatch; a color
        ' returned by ColorDialog1 is not Color.Empty, so a bar is drawn for it.
        If LineColor <> Nothing Then
            ' The 5-pixel pen gives the bar its thickness, centred on the line's y coordinate, so
            ' it spreads about two pixels above and below.
            Dim myPen As New Pen(LineColor, 5.0F)
            ' For a 60 by 20 swatch, y = 20 \ 2 - 3 = 7, so the bar runs from (0,7) to (55,7),
            ' just above the middle and short of the right edge; \ is integer division, so odd
            ' heights round down.
            g.DrawLine(myPen, 0, PBx.Height \ 2 - 3, PBx.Width - 5, PBx.Height \ 2 - 3)
            myPen.Dispose()
        End If
        ' Disposes the Graphics and also the brush the caller created, so callers pass a fresh
        ' SolidBrush each time and must not use it after the call.
        g.Dispose()
        BackBrush.Dispose()
    End Sub

End Class
