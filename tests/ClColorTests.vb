''' <summary>
''' Each setter of ClColor keeps RGB and both HSB scales in step with the colour and raises
''' ColorChange.
''' </summary>
Public Class ClColorTests

	''' <summary>
	''' Each view of the colour is checked against Color's own GetHue, GetSaturation and
	''' GetBrightness. The 0–240 fields may differ by one step from the scaled value, NETHue by 1.5
	''' degrees, and the native saturation and brightness by 0.01, so that rounding inside ClColor
	''' does not fail the test.
	''' </summary>
	Private Shared Sub AssertInStep(ByVal c As ClColor, ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
		Assert.Equal(Color.FromArgb(R, G, B).ToArgb, c.Color.ToArgb)
		Assert.Equal({R, G, B}, {c.Red, c.Green, c.Blue})
		Assert.InRange(c.Hue, c.Color.GetHue / 360 * 240 - 1, c.Color.GetHue / 360 * 240 + 1)
		Assert.InRange(c.Saturation, c.Color.GetSaturation * 240 - 1, c.Color.GetSaturation * 240 + 1)
		Assert.InRange(c.Brightness, c.Color.GetBrightness * 240 - 1, c.Color.GetBrightness * 240 + 1)
		Assert.InRange(CSng(c.NETHue), c.Color.GetHue - 1.5!, c.Color.GetHue + 1.5!)
		Assert.InRange(CSng(c.NETSaturation), c.Color.GetSaturation - 0.01!, c.Color.GetSaturation + 0.01!)
		Assert.InRange(CSng(c.NETBrightness), c.Color.GetBrightness - 0.01!, c.Color.GetBrightness + 0.01!)
	End Sub

	''' <summary>
	''' Each row starts from pure red and sets one property by name. For example, Hue 80 on the
	''' 0–240 scale is 120 degrees, which gives pure green. NETSaturation 0.5 on red gives 0.5 ±
	''' 0.25, which is 191, 64, 64.
	''' </summary>
	<Theory>
	<InlineData("Red", 128, 128, 0, 0)>
	<InlineData("Green", 255, 255, 255, 0)>
	<InlineData("Blue", 255, 255, 0, 255)>
	<InlineData("Hue", 80, 0, 255, 0)>
	<InlineData("Saturation", 0, 128, 128, 128)>
	<InlineData("Brightness", 60, 128, 0, 0)>
	<InlineData("NETHue", 240, 0, 0, 255)>
	<InlineData("NETSaturation", 0.5, 191, 64, 64)>
	<InlineData("NETBrightness", 0.25, 128, 0, 0)>
	Public Sub SetterFromRedKeepsAllFieldsInStep(ByVal name As String, ByVal value As Double, ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
		Dim c As New ClColor
		c.Color = Color.FromArgb(255, 0, 0)
		Dim raised As Integer
		AddHandler c.ColorChange, Sub() raised += 1
		' CallByName with CallType.Let runs the setter named in the row, so this one test covers
		' all nine setters.
		CallByName(c, name, CallType.Let, value)
		Assert.True(raised > 0)
		AssertInStep(c, R, G, B)
	End Sub

	' A hue set on a grey, or a saturation set on black, can't be read back from the colour; the
	' other scale keeps it, so the next setter builds the colour chosen.
	<Theory>
	<InlineData(128, "Hue", 80, "NETSaturation", 1, 1, 255, 1)>
	<InlineData(128, "NETHue", 120, "Saturation", 240, 0, 255, 0)>
	<InlineData(0, "Saturation", 240, "NETBrightness", 0.5, 255, 0, 0)>
	<InlineData(0, "NETSaturation", 1, "Brightness", 120, 255, 0, 0)>
	Public Sub ValueTheColorCantShowIsKeptForTheOtherScale(ByVal grey As Integer, ByVal first As String, ByVal firstValue As Double, ByVal second As String, ByVal secondValue As Double, ByVal R As Integer, ByVal G As Integer, ByVal B As Integer)
		Dim c As New ClColor
		c.Color = Color.FromArgb(grey, grey, grey)
		' In the first row, Hue 80 leaves grey 128 unchanged. NETSaturation 1 then builds green at
		' a brightness of about 0.5, which is 1, 255, 1.
		CallByName(c, first, CallType.Let, firstValue)
		CallByName(c, second, CallType.Let, secondValue)
		Assert.Equal({R, G, B}, {c.Red, c.Green, c.Blue})
	End Sub

	<Theory>
	<InlineData(False, 80, 240, 120)>
	<InlineData(True, 120, 1, 0.5)>
	Public Sub SetHSBTakesEitherScale(ByVal UseNETHSB As Boolean, ByVal H As Single, ByVal S As Single, ByVal B As Single)
		Dim c As New ClColor
		Dim raised As Boolean
		AddHandler c.ColorChange, Sub() raised = True
		Dim HSB As HSBorRGB
		HSB.HR = H
		HSB.SG = S
		HSB.BB = B
		' SetHSB takes the scale flag as its argument. Both rows describe pure green: 80, 240, 120
		' on the 0–240 scale, and 120 degrees, 1, 0.5 natively.
		c.SetHSB(UseNETHSB) = HSB
		Assert.True(raised)
		AssertInStep(c, 0, 255, 0)
	End Sub

End Class
