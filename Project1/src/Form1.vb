' Drives the scanner control from three buttons and shows what it returns. The scan handler sets
' color mode, then either leaves the area to the scanner dialog or copies four inch values from
' the text boxes before starting. The EndScan event then copies the control's picture into the
' picture box.
Imports System.Drawing.Image
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	'このマニュアル中ではWIN32 APIの定数をはっきりとするために
	'ここで宣言する。
	Private Const SC_OP_DIS_SET_INDICATOR As Short = 103
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		'Beginメッセージ
		Debug.Print(VB6.TabLayout("Start", EzScan1.XOffset, EzScan1.YOffset, EzScan1.InchWidth, EzScan1.InchHeight))
		
		'インディケータを無効にする
		EzScan1.SetCap(SC_OP_DIS_SET_INDICATOR, 1, 0)
		
		
		'カラーマルチビットでスキャンする
		EzScan1.PixelType = 2
		
		
		'位置やサイズを指定する場合
		If chkUIDisable.CheckState Then
			EzScan1.ShowUI = False
			' CDbl throws on text that is not a number, such as an empty box: that is reported and
			' StartScan is then never reached.
			Try
				EzScan1.XOffset = CDbl(txX.Text)
				EzScan1.YOffset = CDbl(txY.Text)
				EzScan1.InchWidth = CDbl(txW.Text)
				EzScan1.InchHeight = CDbl(txH.Text)
			Catch ex As InvalidCastException
				MsgBox(ex.Message)
				Exit Sub
			End Try
		Else
			EzScan1.ShowUI = True
		End If
		
		
		'スキャン開始
		EzScan1.StartScan(0)
		
		'Endメッセージ
		Debug.Print(VB6.TabLayout("End", EzScan1.XOffset, EzScan1.YOffset, EzScan1.InchWidth, EzScan1.InchHeight))
	End Sub
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		'その他のダイアログ(スキャナ選択)起動
		EzScan1.SelectScanner()
	End Sub
	
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		'バージョン情報ダイアログ
		EzScan1.AboutBox()
	End Sub
	
	
	''' <summary>
	''' A result of zero counts as success; any other result leaves the previous image showing.
	''' </summary>
	Private Sub EzScan1_EndScan(ByVal eventSender As System.Object, ByVal eventArgs As AxEZSCANLib._DEzScanEvents_EndScanEvent) Handles EzScan1.EndScan
		'画像表示
		'スキャン情報取得成功の場合
		If eventArgs.result = 0 Then
			'画像表示
			Picture1.Image = Nothing
			Picture1.Image = EzScan1.Picture
		End If
	End Sub
End Class
