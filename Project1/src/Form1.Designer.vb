<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txH = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txW = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txY = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkUIDisable = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txX = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.EzScan1 = New AxEZSCANLib.AxEzScan
        Me.Command3 = New System.Windows.Forms.Button
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EzScan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.EzScan1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Command3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Command2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Command1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Picture1)
        Me.SplitContainer1.Size = New System.Drawing.Size(623, 766)
        Me.SplitContainer1.SplitterDistance = 193
        Me.SplitContainer1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txH)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.txW)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txY)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkUIDisable)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txX)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(349, 150)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UI非表示時のパラメータ"
        '
        'txH
        '
        Me.txH.AcceptsReturn = True
        Me.txH.BackColor = System.Drawing.SystemColors.Window
        Me.txH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txH.Location = New System.Drawing.Point(217, 118)
        Me.txH.MaxLength = 0
        Me.txH.Name = "txH"
        Me.txH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txH.Size = New System.Drawing.Size(65, 19)
        Me.txH.TabIndex = 14
        Me.txH.Text = "5"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(16, 15)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(316, 52)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.Text = "スキャナダイアログ(UI)を非表示でスキャンするには、下のチェックボックスをONにして、位置とサイズを入力して" & _
            "から、StartScanボタンを押してください"
        '
        'txW
        '
        Me.txW.AcceptsReturn = True
        Me.txW.BackColor = System.Drawing.SystemColors.Window
        Me.txW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txW.Location = New System.Drawing.Point(115, 119)
        Me.txW.MaxLength = 0
        Me.txW.Name = "txW"
        Me.txW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txW.Size = New System.Drawing.Size(65, 19)
        Me.txW.TabIndex = 11
        Me.txW.Text = "2.5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(187, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(31, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "高さ"
        '
        'txY
        '
        Me.txY.AcceptsReturn = True
        Me.txY.BackColor = System.Drawing.SystemColors.Window
        Me.txY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txY.Location = New System.Drawing.Point(217, 96)
        Me.txY.MaxLength = 0
        Me.txY.Name = "txY"
        Me.txY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txY.Size = New System.Drawing.Size(65, 19)
        Me.txY.TabIndex = 9
        Me.txY.Text = "1.5"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(92, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(17, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "幅"
        '
        'chkUIDisable
        '
        Me.chkUIDisable.BackColor = System.Drawing.SystemColors.Control
        Me.chkUIDisable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUIDisable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUIDisable.Location = New System.Drawing.Point(16, 73)
        Me.chkUIDisable.Name = "chkUIDisable"
        Me.chkUIDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUIDisable.Size = New System.Drawing.Size(78, 26)
        Me.chkUIDisable.TabIndex = 10
        Me.chkUIDisable.Text = "UI非表示"
        Me.chkUIDisable.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "サイズ(インチ)"
        '
        'txX
        '
        Me.txX.AcceptsReturn = True
        Me.txX.BackColor = System.Drawing.SystemColors.Window
        Me.txX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txX.Location = New System.Drawing.Point(115, 96)
        Me.txX.MaxLength = 0
        Me.txX.Name = "txX"
        Me.txX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txX.Size = New System.Drawing.Size(65, 19)
        Me.txX.TabIndex = 6
        Me.txX.Text = "1.5"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "位置(インチ)"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(92, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(17, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "X"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(194, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Y"
        '
        'EzScan1
        '
        Me.EzScan1.Enabled = True
        Me.EzScan1.Location = New System.Drawing.Point(430, 3)
        Me.EzScan1.Name = "EzScan1"
        Me.EzScan1.OcxState = CType(resources.GetObject("EzScan1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.EzScan1.Size = New System.Drawing.Size(113, 68)
        Me.EzScan1.TabIndex = 7
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(388, 111)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(223, 25)
        Me.Command3.TabIndex = 9
        Me.Command3.Text = "EzScanOCXについて(About)"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(388, 77)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(223, 26)
        Me.Command2.TabIndex = 8
        Me.Command2.Text = "スキャナ選択(SelectScanner)"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(14, 7)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(223, 23)
        Me.Command1.TabIndex = 6
        Me.Command1.Text = "スキャン開始(StartScan)"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(623, 569)
        Me.Picture1.TabIndex = 3
        Me.Picture1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(623, 766)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Form1"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.EzScan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents EzScan1 As AxEZSCANLib.AxEzScan
    Public WithEvents chkUIDisable As System.Windows.Forms.CheckBox
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents txH As System.Windows.Forms.TextBox
    Public WithEvents txW As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txY As System.Windows.Forms.TextBox
    Public WithEvents txX As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
