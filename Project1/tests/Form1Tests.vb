Public Class Form1Tests
	Private ReadOnly folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ezscan-tests")

	''' <summary>Saves a page image of that size at 100 dpi in the test folder and returns its path.</summary>
	Private Function SavePage(name As String, width As Integer, height As Integer) As String
		System.IO.Directory.CreateDirectory(folder)
		Dim page As String = System.IO.Path.Combine(folder, name)
		Using bitmap As New System.Drawing.Bitmap(width, height)
			bitmap.SetResolution(100, 100)
			bitmap.Save(page, System.Drawing.Imaging.ImageFormat.Png)
		End Using
		Return page
	End Function

	''' <summary>Lets the modal dialog that the click opens be handled, then closes it.</summary>
	Private Sub ClickWithDialog(button As Button, handle As Action(Of Form))
		Using timer As New Timer With {.Interval = 100}
			AddHandler timer.Tick, Sub()
				For Each open As Form In Application.OpenForms
					If open.Modal Then
						timer.Stop()
						handle(open)
						open.DialogResult = DialogResult.OK
						Exit For
					End If
				Next
			End Sub
			timer.Start()
			button.PerformClick()
		End Using
	End Sub

	<Fact>
	Public Sub Command1WithoutTheUIBoxScansTheWholePage()
		Environment.SetEnvironmentVariable("EZSCAN_PAGE", SavePage("page.png", 500, 600))
		Using form As New Form1()
			form.Show()
			form.Command1.PerformClick()
			Assert.Equal(New System.Drawing.Size(500, 600), form.Picture1.Image.Size)
		End Using
	End Sub

	<Fact>
	Public Sub Command1WithAnAreaScansThatArea()
		Environment.SetEnvironmentVariable("EZSCAN_PAGE", SavePage("page.png", 500, 600))
		Using form As New Form1()
			form.Show()
			form.chkUIDisable.Checked = True
			form.txX.Text = "1" : form.txY.Text = "1" : form.txW.Text = "2" : form.txH.Text = "3"
			form.Command1.PerformClick()
			' The page is read back at the resolution the image library gives it.
			Dim dpi As Single = form.Picture1.Image.HorizontalResolution
			Assert.Equal(New System.Drawing.Size(CInt(2 * dpi), CInt(3 * dpi)), form.Picture1.Image.Size)
			' An empty box is reported before StartScan, so no new picture comes.
			Dim previous As System.Drawing.Image = form.Picture1.Image
			form.txX.Text = ""
			Dim reported As Boolean = False
			ClickWithDialog(form.Command1, Sub(dialog) reported = True)
			Assert.True(reported)
			Assert.Same(previous, form.Picture1.Image)
			' An area beyond the page ends the scan with an error and leaves the previous picture.
			form.txX.Text = "1" : form.txW.Text = "50"
			form.Command1.PerformClick()
			Assert.Same(previous, form.Picture1.Image)
			Assert.NotEqual(0, form.EzScan1.LastError)
		End Using
	End Sub

	<Fact>
	Public Sub Command2KeepsTheScannerChosen()
		SavePage("other.png", 40, 30)
		Environment.SetEnvironmentVariable("EZSCAN_PAGE", SavePage("page.png", 50, 60))
		Using form As New Form1()
			form.Show()
			ClickWithDialog(form.Command2, Sub(dialog)
				Dim list As ListBox = dialog.Controls.OfType(Of ListBox)().Single()
				list.SelectedItem = "other.png"
			End Sub)
			Assert.Equal("other.png", form.EzScan1.GetCurrentScanner())
		End Using
	End Sub

	<Fact>
	Public Sub Command3ShowsTheAboutBox()
		Environment.SetEnvironmentVariable("EZSCAN_PAGE", SavePage("page.png", 50, 60))
		Using form As New Form1()
			form.Show()
			Dim shown As Boolean = False
			ClickWithDialog(form.Command3, Sub(dialog) shown = True)
			Assert.True(shown)
		End Using
	End Sub
End Class
