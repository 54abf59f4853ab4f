Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' The jobs of the window, each through a Form1 created as the start creates it and driven through
''' its controls and their events. Each test starts and ends with no stored settings.
''' </summary>
Public Class Form1Tests
	Implements IDisposable

	' The program's key: Application.ProductName as Form1 reads it, from its own assembly.
	Private Const Key As String = "GARTATIA\HSBColor"

	''' <summary>
	''' Dispose runs first so that settings left by an earlier run cannot change what a new Form1
	''' restores.
	''' </summary>
	Public Sub New()
		Dispose()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		' Each section is deleted only when one of its known keys exists, because DeleteSetting
		' raises an error for an absent section.
		If GetSetting(Key, "Settings", "OnTop", "") <> "" Then DeleteSetting(Key, "Settings")
		If GetSetting(Key, "Custom Colors", "Count", "") <> "" Then DeleteSetting(Key, "Custom Colors")
	End Sub

	''' <summary>Raises a control's event through its protected On method.</summary>
	Private Shared Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
		' Reflection finds the protected On method, for example OnScroll for "Scroll", so the
		' form's handlers run as if the user had acted.
		target.GetType.GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, New Object() {e})
	End Sub

	''' <summary>
	''' Values are compared in the order red, green, blue, hue, saturation, brightness. Passing
	''' fewer values checks only the leading fields.
	''' </summary>
	Private Shared Sub AssertFields(ByVal f As Form1, ByVal ParamArray values As Integer())
		Dim fields As NumericUpDown() = {f.UDR, f.UDG, f.UDB, f.UDH, f.UDS, f.UDL}
		For n As Integer = 0 To values.Length - 1
			Assert.Equal(CDec(values(n)), fields(n).Value)
		Next
	End Sub

	<Fact>
	Public Sub StartShowsBlackWithPalette()
		Using f As New Form1
			AssertFields(f, 0, 0, 0, 0, 0, 0)
			Assert.Equal("0, 0, 0", f.txtColor.Text)
			Assert.Equal("Colors - 0, 0, 0", f.Text)
			Dim palette As Bitmap = f.PicPalette.Image
			' Palette column x is hue x on the 0–240 scale, and row 0 is full saturation. So x 0
			' is red and x 80 is green.
			Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, palette.GetPixel(0, 0).ToArgb)
			Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb, palette.GetPixel(80, 0).ToArgb)
			Assert.NotNull(f.PicVLabelSat.Image)
			f.Show()
			Assert.Equal(New Size(240, 240), f.PicPalette.Size)
		End Using
	End Sub

	<Fact>
	Public Sub RedSliderSetsHslSwatchAndTitle()
		Using f As New Form1
			f.TrackR.Value = 255
			Raise(f.TrackR, "Scroll", EventArgs.Empty)
			' Red 255 gives hue 0, saturation 240 and brightness 120. The pointer then sits at top
			' 120, halfway between top 0 and top 240.
			AssertFields(f, 255, 0, 0, 0, 240, 120)
			Assert.Equal(240, f.TrackS.Value)
			Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, f.PBColor.BackColor.ToArgb)
			Assert.Equal("Colors - 255, 0, 0", f.Text)
			Assert.Equal(120, f.PicPointer.Top)
		End Using
	End Sub

	<Fact>
	Public Sub HueFieldSetsRgb()
		Using f As New Form1
			f.UDR.Value = 255
			' Hue 80 keeps red's saturation 240 and brightness 120, so the colour becomes pure
			' green.
			f.UDH.Value = 80
			AssertFields(f, 0, 255, 0, 80, 240, 120)
			Assert.Equal(80, f.TrackH.Value)
			Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb, f.PBColor.BackColor.ToArgb)
		End Using
	End Sub

	<Fact>
	Public Sub PaletteClickSetsHueAndSaturationKeepingBrightness()
		Using f As New Form1
			f.UDL.Value = 90
			Dim shown As Image = f.PicPalette.Image
			' A click at 60, 40 picks hue 60 and saturation 240 − 40 = 200, and brightness 90
			' stays. That is 90 degrees, 0.833 and 0.375, which gives 96, 175, 16.
			Raise(f.PicPalette, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 40, 0))
			AssertFields(f, 96, 175, 16, 60, 200, 90)
			' The copy that showed the previous cross is released.
			Assert.Throws(Of ArgumentException)(Function() shown.Width)
		End Using
	End Sub

	<Fact>
	Public Sub PointerDragSetsBrightnessHeldToRange()
		Using f As New Form1
			' Starting from brightness 0, a Y of 8 − 100 drags the pointer to brightness 100. A Y
			' of −500 would pass the top, so the top is held at 0 and brightness at 240.
			Raise(f.PicPointer, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 8, 8 - 100, 0))
			Assert.Equal(100D, f.UDL.Value)
			Raise(f.PicPointer, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 8, -500, 0))
			Assert.Equal(0, f.PicPointer.Top)
			Assert.Equal(240D, f.UDL.Value)
		End Using
	End Sub

	<Fact>
	Public Sub ScreenColorTakesThePixelUnderTheMouse()
		Using f As New Form1
			' Blue is painted into the swatch before the cursor is placed over it. The fields are
			' then reset to black, so only the pick can bring the blue back.
			f.UDB.Value = 255
			f.Show()
			f.Refresh()
			Application.DoEvents()
			Cursor.Position = f.PBColor.PointToScreen(New Point(10, 10))
			Application.DoEvents()
			f.UDB.Value = 0
			' The press shows the cross cursor. A Tick is raised by hand before the release.
			' Afterwards the fields hold the blue under the mouse, the timer is stopped and the
			' cursor is the default again.
			Raise(f.lblScreen, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
			Assert.Same(Cursors.Cross, f.Cursor)
			Raise(f.Timer1, "Tick", EventArgs.Empty)
			Raise(f.lblScreen, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
			AssertFields(f, 0, 0, 255)
			Assert.Same(Cursors.Default, f.Cursor)
			Assert.False(f.Timer1.Enabled)
		End Using
	End Sub

	''' <summary>
	''' Items 0 to 3 format 64, 191, 191 as decimal RGB, as 0–240 HSB, as HTML hex, and as 64 +
	''' 191×256 + 191×65536 = 12566336.
	''' </summary>
	<Theory>
	<InlineData(0, "64, 191, 191")>
	<InlineData(1, "120, 120, 120")>
	<InlineData(2, "#40BFBF")>
	<InlineData(3, "12566336")>
	Public Sub FormatMenuSetsTextTitleClipboardAndCheck(ByVal index As Integer, ByVal text As String)
		Using f As New Form1
			f.UDR.Value = 64
			f.UDG.Value = 191
			f.UDB.Value = 191
			f.ContextMenu1.MenuItems(index).PerformClick()
			Assert.Equal(text, f.txtColor.Text)
			Assert.Equal("Colors - " & text, f.Text)
			Assert.Equal(text, Clipboard.GetText)
			' Popup is raised by hand so that the menu marks the current format. Only the clicked
			' item may be checked.
			Raise(f.ContextMenu1, "Popup", EventArgs.Empty)
			For Each item As MenuItem In f.ContextMenu1.MenuItems
				Assert.Equal(item.Index = index, item.Checked)
			Next
		End Using
	End Sub

	<Fact>
	Public Sub CopyButtonsOfBothToolbarsCopyTheText()
		Using f As New Form1
			f.UDG.Value = 12
			' Each pair is a toolbar and one of its buttons. The clipboard is reset before each
			' pass so that the first copy cannot satisfy the second.
			For Each pair In {New Object() {f.TBCopy, f.ToolBarButton1}, New Object() {f.TBList, f.ToolBarButton3}}
				Clipboard.SetText("none")
				Raise(pair(0), "ButtonClick", New ToolBarButtonClickEventArgs(pair(1)))
				Assert.Equal("0, 12, 0", Clipboard.GetText)
			Next
		End Using
	End Sub

	<Fact>
	Public Sub CustomColorsAddSelectRemoveClearWithButtonsEnabled()
		Using f As New Form1
			' The list toolbar's buttons are taken by position: 1 is copy, 3 is remove, 4 is
			' clear.
			Dim copy As ToolBarButton = f.TBList.Buttons(1)
			Dim remove As ToolBarButton = f.TBList.Buttons(3)
			Dim clear As ToolBarButton = f.TBList.Buttons(4)
			f.UDR.Value = 255
			' Adding red selects it and enables copy, remove and clear. Turning the colour magenta
			' clears the selection, which disables copy and remove. Clear stays enabled because
			' the list is not empty.
			Raise(f.TBCopy, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton7))
			Assert.Equal(0, f.LB.SelectedIndex)
			Assert.True(copy.Enabled And remove.Enabled And clear.Enabled)
			f.UDB.Value = 255
			Assert.Equal(-1, f.LB.SelectedIndex)
			Assert.False(copy.Enabled Or remove.Enabled)
			Assert.True(clear.Enabled)
			' This adds magenta as entry 1. Selecting entry 0 loads red. ToolBarButton5 then
			' removes it, leaving magenta first, and ToolBarButton6 empties the list.
			Raise(f.TBList, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton2))
			Assert.Equal(1, f.LB.SelectedIndex)
			f.LB.SelectedIndex = 0
			AssertFields(f, 255, 0, 0)
			Raise(f.TBList, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton5))
			Assert.Equal(Color.FromArgb(255, 0, 255), f.LB.Items(0))
			Assert.Equal(1, f.LB.Items.Count)
			Raise(f.TBList, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton6))
			Assert.Equal(0, f.LB.Items.Count)
			Assert.False(copy.Enabled Or remove.Enabled Or clear.Enabled)
		End Using
	End Sub

	<Fact>
	Public Sub OnTopKeepsTheWindowAbove()
		Using f As New Form1
			f.ChOnTop.Checked = True
			Assert.True(f.TopMost)
		End Using
	End Sub

	<Fact>
	Public Sub ClosingSavesWhatTheNextStartRestores()
		Using f As New Form1
			f.UDR.Value = 200
			' Two colours, the HTML format and OnTop are set before Closing is raised. The second
			' Form1 restores them and selects 200, 0, 0, shown as #C80000.
			Raise(f.TBCopy, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton7))
			f.UDB.Value = 255
			Raise(f.TBCopy, "ButtonClick", New ToolBarButtonClickEventArgs(f.ToolBarButton7))
			f.mnuCopyHTML.PerformClick()
			f.ChOnTop.Checked = True
			Raise(f, "Closing", New CancelEventArgs)
		End Using
		Using f As New Form1
			Assert.True(f.ChOnTop.Checked And f.TopMost)
			Assert.Equal(2, f.LB.Items.Count)
			Assert.Equal(0, f.LB.SelectedIndex)
			Assert.Equal("#C80000", f.txtColor.Text)
		End Using
	End Sub

	<Fact>
	Public Sub RestoreSkipsStoredColorsOutsideOleRange()
		' 16777216 and −1 lie just outside the OLE range 0 to 16777215, and "x" is not a number.
		' Only 16711680 = 255×65536 is kept, which OLE order reads as blue.
		SaveSetting(Key, "Custom Colors", "Count", "4")
		SaveSetting(Key, "Custom Colors", "0", "16777216")
		SaveSetting(Key, "Custom Colors", "1", "-1")
		SaveSetting(Key, "Custom Colors", "2", "x")
		SaveSetting(Key, "Custom Colors", "3", "16711680")
		Using f As New Form1
			Assert.Equal(1, f.LB.Items.Count)
			AssertFields(f, 0, 0, 255)
		End Using
	End Sub

	<Theory>
	<InlineData("", "7")>
	<InlineData("-", "7")>
	<InlineData("300", "240")>
	<InlineData("20", "20")>
	Public Sub TypedValueNotANumberRevertsAndOutOfRangeIsHeldToRange(ByVal typed As String, ByVal shown As String)
		Using f As New Form1
			' The typed text replaces 7. Empty text or "-" reverts to 7, 300 is held to the 240
			' maximum, and 20 is kept.
			f.UDH.Value = 7
			f.UDH.Text = typed
			Raise(f.UDH, "Validated", EventArgs.Empty)
			Assert.Equal(shown, f.UDH.Text)
			Assert.Equal(CDec(shown), f.UDH.Value)
		End Using
	End Sub

End Class
