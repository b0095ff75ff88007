Public Class Form1Tests
	<Fact>
	Public Sub Command1WithAnAreaScansThatArea()
		Dim page As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ezscan-test-page.png")
		Using bitmap As New System.Drawing.Bitmap(500, 600)
			bitmap.SetResolution(100, 100)
			bitmap.Save(page, System.Drawing.Imaging.ImageFormat.Png)
		End Using
		Environment.SetEnvironmentVariable("EZSCAN_PAGE", page)
		Using form As New Form1()
			form.Show()
			form.chkUIDisable.Checked = True
			form.txX.Text = "1" : form.txY.Text = "1" : form.txW.Text = "2" : form.txH.Text = "3"
			form.Command1.PerformClick()
			' The page is read back at the resolution the image library gives it.
			Dim dpi As Single = form.Picture1.Image.HorizontalResolution
			Assert.Equal(New System.Drawing.Size(CInt(2 * dpi), CInt(3 * dpi)), form.Picture1.Image.Size)
			' An area beyond the page ends the scan with an error and leaves the previous picture.
			Dim previous As System.Drawing.Image = form.Picture1.Image
			form.txW.Text = "50"
			form.Command1.PerformClick()
			Assert.Same(previous, form.Picture1.Image)
			Assert.NotEqual(0, form.EzScan1.LastError)
		End Using
	End Sub
End Class
