''' <summary>
''' Shared drawing and colour routines of the form: HSB to RGB, the palette, the vertical labels and
''' the screen snapshot.
''' </summary>
Public Module ModGen

	''' <summary>
	''' Hue or red, saturation or green, brightness or blue. Single, so native 0–1 values fit.
	''' </summary>
	Public Structure HSBorRGB
		Public HR As Single
		Public SG As Single
		Public BB As Single
	End Structure

	''' <summary>
	''' The colour of hue H, saturation S and brightness B in the model of Color.GetHue,
	''' GetSaturation and GetBrightness (HSL). With UseNETHSB the three are native (0–360, 0–1,
	''' 0–1), otherwise all are on the 0–240 scale.
	''' </summary>
	Public Function ColorFromHSB(ByVal H As Single, ByVal S As Single, ByVal B As Single, ByVal UseNETHSB As Boolean) As Color
		If Not UseNETHSB Then
			H = H / 240 * 360
			S = S / 240
			B = B / 240
		End If
		' Each channel N (red 0, green 8, blue 4) sits at K = N + H / 30 on a 12-step hue wheel.
		Dim A As Single = S * Math.Min(B, 1 - B)
		Dim Channel = Function(N As Single) As Integer
						  Dim K As Single = (N + H / 30) Mod 12
						  Return CInt(255 * (B - A * Math.Max(-1, Math.Min(Math.Min(K - 3, 9 - K), 1))))
					  End Function
		Return Color.FromArgb(Channel(0), Channel(8), Channel(4))
	End Function

	''' <summary>
	''' The 240 x 240 palette: hue x and saturation 240 - y at brightness 120.
	''' </summary>
	Public Function BuildPalette() As Bitmap
		Dim bmp As New Bitmap(240, 240)
		Dim x, y As Integer
		For x = 0 To 239
			For y = 0 To 239
				bmp.SetPixel(x, y, ColorFromHSB(x, 240 - y, 120, False))
			Next
		Next
		Return bmp
	End Function

	''' <summary>
	''' Draws Text turned 90 degrees, running down the picture box.
	''' </summary>
	Public Sub VerticalLabel(ByVal Pic As PictureBox, ByVal Text As String)
		Dim bmp As New Bitmap(Pic.Width, Pic.Height)
		Dim g As Graphics = Graphics.FromImage(bmp)
		g.TranslateTransform(Pic.Width, 0)
		g.RotateTransform(90)
		g.DrawString(Text, Pic.Font, SystemBrushes.ControlText, 0, 0)
		g.Dispose()
		Pic.Image = bmp
	End Sub

	''' <summary>
	''' A snapshot of the whole primary screen, so that a pixel's position is the mouse's.
	''' </summary>
	Public Function BuildScreen() As Bitmap
		Dim r As Rectangle = Screen.PrimaryScreen.Bounds
		Dim bmp As New Bitmap(r.Width, r.Height)
		Dim g As Graphics = Graphics.FromImage(bmp)
		g.CopyFromScreen(r.Location, Point.Empty, r.Size)
		g.Dispose()
		Return bmp
	End Function

End Module
