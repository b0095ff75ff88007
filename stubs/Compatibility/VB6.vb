' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library, not to be had
' here): only TabLayout, which Form1's Debug.Print lines call.
Namespace Microsoft.VisualBasic.Compatibility.VB6
	Public Module Support
		''' <summary>
		''' Joins the values into one line with a tab between each, as a VB6 print list with commas does.
		''' </summary>
		Public Function TabLayout(ByVal ParamArray Args() As Object) As String
			Return String.Join(vbTab, Args)
		End Function
	End Module
End Namespace
