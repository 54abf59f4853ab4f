Public Class StartTests

	<Fact>
	Public Sub StartShowsBlackWithPalette()
		Using f As New Form1
			For Each ud As NumericUpDown In {f.UDR, f.UDG, f.UDB, f.UDH, f.UDS, f.UDL}
				Assert.Equal(0D, ud.Value)
			Next
			Assert.Equal("0, 0, 0", f.txtColor.Text)
			Assert.Equal("Colors - 0, 0, 0", f.Text)
			Dim palette As Bitmap = f.PicPalette.Image
			Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, palette.GetPixel(0, 0).ToArgb)
			Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb, palette.GetPixel(80, 0).ToArgb)
			Assert.NotNull(f.PicVLabelSat.Image)
		End Using
	End Sub

End Class
