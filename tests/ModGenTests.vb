''' <summary>
''' Checks ColorFromHSB against known colours on both scales, allowing one step per channel for
''' rounding. For example, native 180 degrees, 0.5, 0.5 gives 64, 191, 191.
''' </summary>
Public Class ModGenTests

	<Theory>
	<InlineData(0, 240, 120, False, 255, 0, 0)>
	<InlineData(80, 240, 120, False, 0, 255, 0)>
	<InlineData(160, 240, 120, False, 0, 0, 255)>
	<InlineData(40, 0, 120, False, 128, 128, 128)>
	<InlineData(180, 0.5, 0.5, True, 64, 191, 191)>
	Public Sub ColorFromHSBMatchesGetHueSaturationBrightness(H As Single, S As Single, B As Single, UseNETHSB As Boolean, R As Integer, G As Integer, Bl As Integer)
		Dim c As Color = ModGen.ColorFromHSB(H, S, B, UseNETHSB)
		Assert.InRange(c.R, R - 1, R + 1)
		Assert.InRange(c.G, G - 1, G + 1)
		Assert.InRange(c.B, Bl - 1, Bl + 1)
	End Sub

End Class
