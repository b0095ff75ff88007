Namespace My
	' The My application framework starts the program with Form1 as its main form.
	Partial Friend Class MyApplication
		Protected Overrides Sub OnCreateMainForm()
			Me.MainForm = Global.Project1.Form1
		End Sub
	End Class
End Namespace
