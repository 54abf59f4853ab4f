' A color picker form that keeps one current color in a ClColor object. Palette clicks, dragging
' the brightness pointer, the paired trackbars and up-downs, screen sampling and the custom color
' list all write into that object. Its ColorChange event then pushes the result back into every
' control, with DontUpdate set so the up-down handlers do not write it back again. The stay-on-top
' flag, the text format and the custom colors are read with GetSetting in the constructor and
' written in Form1_Closing. txtColor.Tag holds the checked copy-format menu item, and its Text
' chooses the format in UpDateColorText and LB_DrawItem.
Imports System.Drawing.Drawing2D

Public Class Form1

	''' <summary>
	''' Screen snapshot taken when the mouse goes down on lblScreen, sampled by Timer1 and disposed
	''' when the mouse goes up.
	''' </summary>
	Private ScreenBitmap As Bitmap
	''' <summary>
	''' Unmarked palette kept for the whole form lifetime; DrawPaletteIcon draws on clones of it so
	''' this one never receives a cross.
	''' </summary>
	Private PaletteBmp As Bitmap
	''' <summary>
	''' True while cColor_ColorChange writes into the up-downs, so their ValueChanged handlers skip
	''' assigning back to cColor.
	''' </summary>
	Private DontUpdate As Boolean
	''' <summary>
	''' True while a list selection loads its color, so cColor_ColorChange does not clear that same
	''' selection.
	''' </summary>
	Private LBUpdate As Boolean
	''' <summary>
	''' Declared WithEvents so cColor_ColorChange can handle its ColorChange event.
	''' </summary>
	Private WithEvents cColor As ClColor

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		PaletteBmp = ModGen.BuildPalette
		cColor = New ClColor
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		' The layout is in pixels (hue and saturation are palette pixels), so it is not scaled to the font.
		Me.AutoScaleMode = AutoScaleMode.None
		' Each trackbar and its up-down hold each other in Tag, so the shared late-bound handlers
		' can copy a value to the partner without knowing which control fired.
		Me.TrackR.Tag = Me.UDR
		Me.TrackG.Tag = Me.UDG
		Me.TrackB.Tag = Me.UDB
		Me.TrackH.Tag = Me.UDH
		Me.TrackS.Tag = Me.UDS
		Me.TrackL.Tag = Me.UDL
		Me.UDR.Tag = Me.TrackR
		Me.UDG.Tag = Me.TrackG
		Me.UDB.Tag = Me.TrackB
		Me.UDH.Tag = Me.TrackH
		Me.UDS.Tag = Me.TrackS
		Me.UDL.Tag = Me.TrackL

		Me.PicPalette.Image = Me.PaletteBmp
		ModGen.VerticalLabel(Me.PicVLabelLum, "<-----------------------Brightness------------------------>")
		ModGen.VerticalLabel(Me.PicVLabelSat, "<------------------------Saturation----------------------->")

		Dim val As String
		Dim BGR As Integer
		Dim C As Integer
		Dim N As Integer
		'Get stored "onTop" value
		val = GetSetting("GARTATIA\" & Application.ProductName, "Settings", "OnTop", "0")
		If IsNumeric(val) Then
			Me.TopMost = CBool(CInt(val))
		End If
		Me.ChOnTop.Checked = Me.TopMost

		'Get stored "Color String" value
		val = GetSetting("GARTATIA\" & Application.ProductName, "Settings", "ColorString", "Red, Green, Blue")
		' The stored text is a menu caption; any unrecognized value falls back to the RGB item.
		Select Case val
			Case "HSL Color"
				Me.txtColor.Tag = Me.mnuCopyHSL
			Case "HTML"
				Me.txtColor.Tag = Me.mnuCopyHTML
			Case "Integer"
				Me.txtColor.Tag = Me.mnuCopyInteger
			Case Else
				Me.txtColor.Tag = Me.mnuCopyRGB
		End Select

		'Get stored CustomColors
		' Load CustomColors
		val = GetSetting("GARTATIA\" & Application.ProductName, "Custom Colors", "Count", "0")
		If IsNumeric(val) = True Then
			C = CInt(val)
			' The loop runs 0 To Count inclusive, one key past the stored items, and the default
			' "-1" for that missing key is rejected by the range check. For example Count 3 reads
			' keys 0 to 3 and skips key 3. The range 0 to 16777215 is the 24-bit OLE color span
			' read by FromOle.
			For N = 0 To C
				val = GetSetting("GARTATIA\" & Application.ProductName, "Custom Colors", CStr(N), "-1")
				If IsNumeric(val) = True Then
					BGR = CInt(val)
					If BGR > -1 And BGR <= 16777215 Then
						Me.LB.Items.Add(ColorTranslator.FromOle(BGR))
					End If
				End If
			Next
		End If

		' Selecting index 0 raises LB_SelectedIndexChanged, which loads that color into cColor;
		' otherwise assigning black raises ColorChange once so every control is filled.
		If Me.LB.Items.Count > 0 Then
			Me.LB.SelectedIndex = 0
		Else
			'Realize Color
			Me.cColor.Color = Color.Black
		End If

	End Sub

#End Region

	'======================================================
#Region " Main Form "
	'======================================================

	Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' The caption of the format item is saved, matching the Select Case that reads it back in
		' the constructor.
		SaveSetting("GARTATIA\" & Application.ProductName, "Settings", "ColorString", Me.txtColor.Tag.Text)
		SaveSetting("GARTATIA\" & Application.ProductName, "Settings", "OnTop", CStr(IIf(Me.TopMost, 1, 0)))
		' Save CustomColors
		SaveSetting("GARTATIA\" & Application.ProductName, "Custom Colors", "A", "Empty")
		DeleteSetting("GARTATIA\" & Application.ProductName, "Custom Colors")
		' Count is the number of items, so the keys written below are 0 to Count - 1.
		SaveSetting("GARTATIA\" & Application.ProductName, "Custom Colors", "Count", Me.LB.Items.Count)
		If Me.LB.Items.Count > 0 Then
			Dim n As Integer
			For n = 0 To Me.LB.Items.Count - 1
				Dim c As Color = CType(Me.LB.Items.Item(n), Color)
				' ToOle stores each color as the same integer form that FromOle decodes on load.
				SaveSetting("GARTATIA\" & Application.ProductName, "Custom Colors", CStr(n), CType(ColorTranslator.ToOle(c), String))
			Next
		End If
	End Sub

	Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyHSL.Click, mnuCopyHTML.Click, mnuCopyInteger.Click, mnuCopyRGB.Click
		' The clicked item becomes the format, the text is rebuilt in that format, and then it is
		' copied.
		Me.txtColor.Tag = sender
		Me.UpDateColorText()
		Clipboard.SetDataObject(Me.txtColor.Text, True)
	End Sub

	Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
		Me.mnuCopyHSL.Checked = False
		Me.mnuCopyHTML.Checked = False
		Me.mnuCopyInteger.Checked = False
		Me.mnuCopyRGB.Checked = False
		' All four items are unchecked first, so only the current format's item shows a check.
		Me.txtColor.Tag.checked = True
	End Sub

#End Region

	'======================================================
#Region " HS & Brightness Page "
	'======================================================

	Private Sub TBCopy_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TBCopy.ButtonClick
		' Buttons are told apart by image index: 0 copies the text, 1 appends the current color
		' and selects it.
		Select Case e.Button.ImageIndex
			Case 0
				Clipboard.SetDataObject(Me.txtColor.Text, True)
			Case 1
				Dim N As Integer
				N = Me.LB.Items.Add(Me.cColor.Color)
				Me.LB.SelectedIndex = N
		End Select
	End Sub

	'******************************************************
	'On Mouse move in the pointer
	'******************************************************
	Private Sub PicPointer_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PicPointer.MouseMove
		If e.Button = MouseButtons.Left Then
			Me.TabControl1.SelectedIndex = 0
			Dim Y As Integer
			' e.Y is relative to the pointer, so adding its Top gives the position in the parent,
			' less an 8-pixel offset. The result is clamped to 0..240.
			Y = Me.PicPointer.Top + e.Y - 8
			If Y < 0 Then Y = 0
			If Y > 240 Then Y = 240
			Me.PicPointer.Location = New Point(0, Y)
			' Brightness is 240 minus the pointer top, so top 0 gives 240. Setting UDL raises
			' UDHSB_ValueChanged, which sets cColor.Brightness.
			Me.UDL.Value = 240 - Me.PicPointer.Top
		End If
	End Sub

	'******************************************************
	'On mouse down in the palette
	'******************************************************
	Private Sub PicPalette_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PicPalette.MouseDown
		Me.BuildGrad(CInt(Me.UDH.Value), CInt(Me.UDS.Value))
		Me.DrawPaletteIcon(e.X, e.Y)
		' Palette x is hue and inverted y is saturation, while brightness comes from UDL. For
		' example, a click at (60, 40) gives hue 60 and saturation 200.
		Dim HSB As HSBorRGB
		HSB.HR = e.X
		HSB.SG = 240 - e.Y
		HSB.BB = Me.UDL.Value
		Me.cColor.SetHSB(False) = HSB
	End Sub

#End Region

	'======================================================
#Region " Build Screen Color "
	'======================================================

	Private Sub lblScreen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblScreen.MouseDown
		Me.Cursor = Cursors.Cross
		' The screen is captured once at press time, so the timer samples a still image rather
		' than the live screen.
		Me.ScreenBitmap = ModGen.BuildScreen
		Me.Timer1.Enabled = True
	End Sub

	Private Sub lblScreen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblScreen.MouseUp
		Me.Cursor = Cursors.Default
		Me.Timer1.Enabled = False
		' The timer is stopped before the bitmap is disposed, so no tick reads a disposed bitmap.
		Me.ScreenBitmap.Dispose()
	End Sub

	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' The pixel is read at the mouse's screen coordinates, so the snapshot's origin is treated
		' as the screen's origin.
		Me.cColor.Color = Me.ScreenBitmap.GetPixel(Control.MousePosition.X, Control.MousePosition.Y)
	End Sub

#End Region

	'======================================================
#Region " RGB Page "
	'======================================================

	Private Sub Track_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackR.Scroll, _
	TrackL.Scroll, TrackH.Scroll, TrackG.Scroll, TrackS.Scroll, TrackB.Scroll
		' Setting the partner up-down's Value raises its ValueChanged, and that is what updates
		' cColor.
		sender.tag.Value = sender.Value
	End Sub

	Private Sub UD_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles UDB.Validated, UDH.Validated, UDL.Validated, UDR.Validated, UDS.Validated, UDG.Validated
		' Typed text outside Minimum..Maximum, or not numeric, is replaced by the current Value.
		' For example, 300 on a 0..240 control reverts.
		If IsNumeric(sender.text) Then
			If CInt(sender.text) >= sender.minimum And CInt(sender.text) <= sender.maximum Then
				sender.value = sender.text
			Else
				sender.text = sender.value
			End If
		Else
			sender.text = sender.value
		End If
	End Sub

	Private Sub UDHSB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
		UDH.ValueChanged, UDS.ValueChanged, UDL.ValueChanged
		' The partner trackbar is synced even while DontUpdate is set, so values pushed from
		' cColor reach both controls.
		sender.tag.Value = sender.Value
		If Not Me.DontUpdate Then
			Select Case sender.name
				Case "UDH"
					Me.cColor.Hue = CInt(sender.Value)
				Case "UDS"
					Me.cColor.Saturation = CInt(sender.Value)
				Case "UDL"
					Me.cColor.Brightness = CInt(sender.Value)
			End Select
		End If
	End Sub

	Private Sub UDRGB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
		UDR.ValueChanged, UDG.ValueChanged, UDB.ValueChanged
		sender.tag.Value = sender.Value
		If Not Me.DontUpdate Then
			Select Case sender.name
				Case "UDR"
					Me.cColor.Red = CInt(sender.Value)
				Case "UDG"
					Me.cColor.Green = CInt(sender.Value)
				Case "UDB"
					Me.cColor.Blue = CInt(sender.Value)
			End Select
		End If
	End Sub

#End Region

	'======================================================
#Region " Array Color Collection Page "
#End Region

	'======================================================
#Region " cColor"
	'======================================================

	Private Sub txtColor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor.TextChanged
		Me.Text = "Colors - " & Me.txtColor.Text
	End Sub

	Private Sub ChOnTop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChOnTop.CheckedChanged
		Me.TopMost = Me.ChOnTop.Checked
	End Sub

#End Region

	'======================================================
#Region " Custom Color Draw Owner Item "
	'======================================================

	Private Sub LB_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles LB.DrawItem
		' An empty list is cleared to the window color; an item with no index draws nothing.
		If Me.LB.Items.Count = 0 Then
			'clear the control
			e.Graphics.Clear(Color.FromKnownColor(KnownColor.Window))
		ElseIf e.Index = -1 Then
			Exit Sub
		Else
			Dim c As Color = CType(Me.LB.Items.Item(e.Index), Color)
			Dim cb As New SolidBrush(c)
			Dim p As New Pen(Color.Black)
			Dim cString As String
			Select Case Me.txtColor.Tag.Text
				Case "HSL Color"
					' Uses the same four formats as UpDateColorText but derives them from the
					' stored Color. GetHue degrees are scaled to 0..240, so 180 becomes 120, and
					' saturation and brightness 0..1 are scaled by 240.
					cString = CStr(CInt(c.GetHue / 360 * 240)) & ", " & CStr(CInt(c.GetSaturation * 240)) & ", " & CStr(CInt(c.GetBrightness * 240))
				Case "HTML"
					cString = ColorTranslator.ToHtml(c)
				Case "Integer"
					cString = CStr(ColorTranslator.ToOle(c))
				Case "Red, Green, Blue"
					cString = CStr(c.R) & ", " & CStr(c.G) & ", " & CStr(c.B)
			End Select
			'Find out if item is selected
			Dim B As Brush
			Dim bk As Brush
			' A nonzero And with Selected means the item is selected, so highlight colors are
			' used.
			If e.State And DrawItemState.Selected Then
				B = New SolidBrush(Color.FromKnownColor(KnownColor.HighlightText))
				bk = New SolidBrush(Color.FromKnownColor(KnownColor.Highlight))
			Else
				B = New SolidBrush(Color.FromKnownColor(KnownColor.WindowText))
				bk = New SolidBrush(Color.FromKnownColor(KnownColor.Window))
			End If
			'Clear the background
			e.Graphics.FillRectangle(bk, e.Bounds)
			'Build Rectangle 
			Dim r1 As New Rectangle(2, e.Bounds.Y + (e.Bounds.Height - 12) / 2, 12, 12)
			'Draw Color-Cell
			e.Graphics.FillRectangle(cb, r1)
			e.Graphics.DrawRectangle(p, r1)
			'Draw Text
			Dim sz As SizeF = e.Graphics.MeasureString(cString, e.Font)
			e.Graphics.DrawString(cString, e.Font, B, r1.Right + 4, e.Bounds.Y + (e.Bounds.Height - sz.Height) / 2)
			e.DrawFocusRectangle()

			B.Dispose()
			bk.Dispose()
			cb.Dispose()
			p.Dispose()
		End If
	End Sub

#End Region
	'======================================================
#Region " Array Color Collection List Select"
#End Region
	'======================================================
#Region " Control CustomColor List"
	'======================================================
	Private Sub LB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB.SelectedIndexChanged
		Me.EnableTBListButtons()
		' Button 1 is enabled only when an item is selected, so this branch needs a selection. The
		' equality test skips reloading when the selection came from adding the current color.
		If Me.TBList.Buttons.Item(1).Enabled Then
			If Not Me.cColor.Color.Equals(Me.LB.SelectedItem) Then
				Me.LBUpdate = True
				Me.cColor.Color = CType(Me.LB.SelectedItem, Color)
				Me.LBUpdate = False
			End If
		End If
	End Sub

	Private Sub EnableTBListButtons()
		' Buttons 1 and 3 need a selected item; button 4 needs at least one item.
		Me.TBList.Buttons(1).Enabled = Not Me.LB.SelectedItem Is Nothing
		Me.TBList.Buttons(3).Enabled = Me.TBList.Buttons(1).Enabled
		Me.TBList.Buttons.Item(4).Enabled = Me.LB.Items.Count > 0
	End Sub

	Private Sub TBList_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TBList.ButtonClick
		Select Case e.Button.ImageIndex
			Case 0
				Clipboard.SetDataObject(Me.txtColor.Text, True)
			Case 1
				Dim N As Integer
				N = Me.LB.Items.Add(Me.cColor.Color)
				Me.LB.SelectedIndex = N
				Me.EnableTBListButtons()
			Case 2
				Me.LB.Items.Remove(Me.LB.SelectedItem)
				Me.EnableTBListButtons()
			Case 3
				Me.LB.Items.Clear()
				Me.EnableTBListButtons()
		End Select
	End Sub

#End Region

	'======================================================
#Region " Routines "
	'======================================================

	Private Sub UpDateColorText()
		' HSL reads the up-downs, while the other formats read PBColor.BackColor, so
		' cColor_ColorChange sets PBColor before calling this. The list is redrawn so its labels
		' follow the format.
		Select Case Me.txtColor.Tag.Text
			Case "HSL Color"
				Me.txtColor.Text = CStr(Me.UDH.Value) & ", " & CStr(Me.UDS.Value) & ", " & CStr(Me.UDL.Value)
			Case "HTML"
				Me.txtColor.Text = ColorTranslator.ToHtml(Me.PBColor.BackColor)
			Case "Integer"
				Me.txtColor.Text = CStr(ColorTranslator.ToOle(Me.PBColor.BackColor))
			Case "Red, Green, Blue"
				Me.txtColor.Text = CStr(Me.PBColor.BackColor.R) & ", " & CStr(Me.PBColor.BackColor.G) & ", " & CStr(Me.PBColor.BackColor.B)
		End Select
		If Me.LB.Items.Count > 0 Then
			Me.LB.Refresh()
		End If
	End Sub

	Private Sub DrawPaletteIcon(ByVal zx As Integer, ByVal zy As Integer)
		' The cross is loaded from a resource found relative to this form's type on each call.
		Dim I As New Icon(Me.GetType, "Cross16.ico")
		' Starting from a fresh clone of the palette erases the previous cross. The clone it
		' replaces is disposed; the palette itself is kept.
		Dim OldImage As Image = Me.PicPalette.Image
		Me.PicPalette.Image = CType(Me.PaletteBmp.Clone, Image)
		If Not OldImage Is Me.PaletteBmp Then OldImage.Dispose()
		Dim g As Graphics = Graphics.FromImage(Me.PicPalette.Image)

		' The point is shifted 8 pixels up and left to center the cross, and clamped to -8..232 so
		' the center stays within 0..240. For example, x 250 becomes 232.
		zx = zx - 8
		zy = zy - 8
		If zx < -8 Then zx = -8
		If zy < -8 Then zy = -8
		If zx > 232 Then zx = 232
		If zy > 232 Then zy = 232

		g.DrawIcon(I, zx, zy)
		Me.PicPalette.Invalidate()
		g.Dispose()
		I.Dispose()
	End Sub

	Private Sub BuildGrad(ByVal H As Integer, ByVal S As Integer)
		' The middle color is the hue and saturation at brightness 120. The top half fades from
		' white to it and the bottom half from it to black.
		Dim c1 As Color = ColorFromHSB(H, S, 120, False)
		Dim OldImage As Image = Me.PicGrad.Image
		Me.PicGrad.Image = New Bitmap(Me.PicGrad.Width, Me.PicGrad.Height)
		If Not OldImage Is Nothing Then OldImage.Dispose()
		Dim g As Graphics = Graphics.FromImage(Me.PicGrad.Image)
		Dim rTop As New Rectangle(0, 0, Me.PicGrad.Width, 120)
		' The two halves overlap at row 119, and a line in the middle color is drawn over that
		' seam.
		Dim rBot As New Rectangle(0, 119, Me.PicGrad.Width, 121)
		Dim boxUp As New LinearGradientBrush(rTop, Color.White, c1, LinearGradientMode.Vertical)
		Dim boxDown As New LinearGradientBrush(rBot, c1, Color.Black, LinearGradientMode.Vertical)
		Dim p As New Pen(c1)

		g.FillRectangle(boxUp, rTop)
		g.FillRectangle(boxDown, rBot)
		g.DrawLine(p, 0, 119, Me.PicGrad.Width, 119)
		Me.PicGrad.Invalidate()
		g.Dispose()
		boxUp.Dispose()
		boxDown.Dispose()
		p.Dispose()
	End Sub

	Private Sub cColor_ColorChange() Handles cColor.ColorChange
		' DontUpdate stops the up-down ValueChanged handlers from writing each value back into
		' cColor while all six are set.
		Me.DontUpdate = True
		Me.UDH.Value = Me.cColor.Hue
		Me.UDS.Value = Me.cColor.Saturation
		Me.UDL.Value = Me.cColor.Brightness
		Me.UDR.Value = Me.cColor.Red
		Me.UDG.Value = Me.cColor.Green
		Me.UDB.Value = Me.cColor.Blue
		' PBColor must be set before UpDateColorText, which reads it for the non-HSL formats.
		Me.PBColor.BackColor = Me.cColor.Color

		Me.UpDateColorText()
		' The pointer position and the palette cross invert the mappings in PicPointer_MouseMove
		' and PicPalette_MouseDown.
		Me.PicPointer.Top = CInt(240 - Me.UDL.Value)
		Me.BuildGrad(CInt(Me.UDH.Value), CInt(Me.UDS.Value))
		Me.DrawPaletteIcon(CInt(Me.UDH.Value), CInt(240 - Me.UDS.Value))

		' A change from any source but the list clears the selection, so the list never shows a
		' stale match.
		If Not Me.LBUpdate Then
			If Not Me.LB.SelectedIndex = -1 Then
				Me.LB.SelectedIndex = -1
			End If
		End If

		Me.DontUpdate = False
	End Sub

#End Region

End Class
