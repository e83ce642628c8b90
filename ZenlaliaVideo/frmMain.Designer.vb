<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmbTrigger = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGrabTime = New System.Windows.Forms.TextBox()
        Me.btnFreerun = New System.Windows.Forms.Button()
        Me.btnGrab = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnDispFull = New System.Windows.Forms.Button()
        Me.btnDisp1 = New System.Windows.Forms.Button()
        Me.btnDispPlus = New System.Windows.Forms.Button()
        Me.btnDispMinus = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAScope = New System.Windows.Forms.CheckBox()
        Me.btnSaveImage = New System.Windows.Forms.Button()
        Me.btnResetVideoConfFile = New System.Windows.Forms.Button()
        Me.AxFvxVideo_Zenlalia1 = New AxTalvoRa.AxFvxVideo_Zenlalia()
        Me.AxFvxDisplayEx1 = New AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx()
        Me.AxFvxPerformanceCounter1 = New AxFVXCOMPERFORMANCECOUNTERLib.AxFvxPerformanceCounter()
        Me.AxFvxFileAccess1 = New AxFVXCOMFILEACCESSLib.AxFvxFileAccess()
        Me.AxFvxImage1 = New AxFVXCOMIMAGELib.AxFvxImage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox4.SuspendLayout()
        CType(Me.AxFvxVideo_Zenlalia1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxDisplayEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxPerformanceCounter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxFileAccess1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbTrigger
        '
        Me.cmbTrigger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrigger.FormattingEnabled = True
        Me.cmbTrigger.Location = New System.Drawing.Point(78, 132)
        Me.cmbTrigger.Name = "cmbTrigger"
        Me.cmbTrigger.Size = New System.Drawing.Size(142, 20)
        Me.cmbTrigger.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 12)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "トリガモード"
        '
        'txtGrabTime
        '
        Me.txtGrabTime.Enabled = False
        Me.txtGrabTime.Location = New System.Drawing.Point(105, 12)
        Me.txtGrabTime.Name = "txtGrabTime"
        Me.txtGrabTime.ReadOnly = True
        Me.txtGrabTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGrabTime.Size = New System.Drawing.Size(105, 19)
        Me.txtGrabTime.TabIndex = 0
        '
        'btnFreerun
        '
        Me.btnFreerun.Location = New System.Drawing.Point(23, 82)
        Me.btnFreerun.Name = "btnFreerun"
        Me.btnFreerun.Size = New System.Drawing.Size(187, 39)
        Me.btnFreerun.TabIndex = 2
        Me.btnFreerun.Text = "Freerun"
        Me.btnFreerun.UseVisualStyleBackColor = True
        '
        'btnGrab
        '
        Me.btnGrab.Location = New System.Drawing.Point(23, 37)
        Me.btnGrab.Name = "btnGrab"
        Me.btnGrab.Size = New System.Drawing.Size(187, 39)
        Me.btnGrab.TabIndex = 1
        Me.btnGrab.Text = "Grab"
        Me.btnGrab.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnDispFull)
        Me.GroupBox4.Controls.Add(Me.btnDisp1)
        Me.GroupBox4.Controls.Add(Me.btnDispPlus)
        Me.GroupBox4.Controls.Add(Me.btnDispMinus)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 102)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "表示サイズ"
        '
        'btnDispFull
        '
        Me.btnDispFull.Location = New System.Drawing.Point(108, 54)
        Me.btnDispFull.Name = "btnDispFull"
        Me.btnDispFull.Size = New System.Drawing.Size(77, 31)
        Me.btnDispFull.TabIndex = 3
        Me.btnDispFull.Text = "Full"
        Me.btnDispFull.UseVisualStyleBackColor = True
        '
        'btnDisp1
        '
        Me.btnDisp1.Location = New System.Drawing.Point(108, 17)
        Me.btnDisp1.Name = "btnDisp1"
        Me.btnDisp1.Size = New System.Drawing.Size(77, 31)
        Me.btnDisp1.TabIndex = 2
        Me.btnDisp1.Text = "x1"
        Me.btnDisp1.UseVisualStyleBackColor = True
        '
        'btnDispPlus
        '
        Me.btnDispPlus.Location = New System.Drawing.Point(24, 17)
        Me.btnDispPlus.Name = "btnDispPlus"
        Me.btnDispPlus.Size = New System.Drawing.Size(77, 31)
        Me.btnDispPlus.TabIndex = 1
        Me.btnDispPlus.Text = "+"
        Me.btnDispPlus.UseVisualStyleBackColor = True
        '
        'btnDispMinus
        '
        Me.btnDispMinus.Location = New System.Drawing.Point(24, 54)
        Me.btnDispMinus.Name = "btnDispMinus"
        Me.btnDispMinus.Size = New System.Drawing.Size(77, 31)
        Me.btnDispMinus.TabIndex = 0
        Me.btnDispMinus.Text = "-"
        Me.btnDispMinus.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 12)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "取り込み時間"
        '
        'chkAScope
        '
        Me.chkAScope.AutoSize = True
        Me.chkAScope.Location = New System.Drawing.Point(12, 270)
        Me.chkAScope.Name = "chkAScope"
        Me.chkAScope.Size = New System.Drawing.Size(63, 16)
        Me.chkAScope.TabIndex = 5
        Me.chkAScope.Text = "AScope"
        Me.chkAScope.UseVisualStyleBackColor = True
        '
        'btnSaveImage
        '
        Me.btnSaveImage.Location = New System.Drawing.Point(23, 355)
        Me.btnSaveImage.Name = "btnSaveImage"
        Me.btnSaveImage.Size = New System.Drawing.Size(187, 39)
        Me.btnSaveImage.TabIndex = 7
        Me.btnSaveImage.Text = "画像ファイル保存"
        Me.btnSaveImage.UseVisualStyleBackColor = True
        '
        'btnResetVideoConfFile
        '
        Me.btnResetVideoConfFile.Location = New System.Drawing.Point(23, 305)
        Me.btnResetVideoConfFile.Name = "btnResetVideoConfFile"
        Me.btnResetVideoConfFile.Size = New System.Drawing.Size(187, 39)
        Me.btnResetVideoConfFile.TabIndex = 6
        Me.btnResetVideoConfFile.Text = "ビデオ設定ファイル再選択"
        Me.btnResetVideoConfFile.UseVisualStyleBackColor = True
        '
        'AxFvxVideo_Zenlalia1
        '
        Me.AxFvxVideo_Zenlalia1.Enabled = True
        Me.AxFvxVideo_Zenlalia1.Location = New System.Drawing.Point(12, 439)
        Me.AxFvxVideo_Zenlalia1.Name = "AxFvxVideo_Zenlalia1"
        Me.AxFvxVideo_Zenlalia1.OcxState = CType(resources.GetObject("AxFvxVideo_Zenlalia1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxVideo_Zenlalia1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxVideo_Zenlalia1.TabIndex = 45
        '
        'AxFvxDisplayEx1
        '
        Me.AxFvxDisplayEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxFvxDisplayEx1.Enabled = True
        Me.AxFvxDisplayEx1.Location = New System.Drawing.Point(226, 12)
        Me.AxFvxDisplayEx1.Name = "AxFvxDisplayEx1"
        Me.AxFvxDisplayEx1.OcxState = CType(resources.GetObject("AxFvxDisplayEx1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxDisplayEx1.Size = New System.Drawing.Size(506, 588)
        Me.AxFvxDisplayEx1.TabIndex = 8
        '
        'AxFvxPerformanceCounter1
        '
        Me.AxFvxPerformanceCounter1.Enabled = True
        Me.AxFvxPerformanceCounter1.Location = New System.Drawing.Point(43, 439)
        Me.AxFvxPerformanceCounter1.Name = "AxFvxPerformanceCounter1"
        Me.AxFvxPerformanceCounter1.OcxState = CType(resources.GetObject("AxFvxPerformanceCounter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxPerformanceCounter1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxPerformanceCounter1.TabIndex = 47
        '
        'AxFvxFileAccess1
        '
        Me.AxFvxFileAccess1.Enabled = True
        Me.AxFvxFileAccess1.Location = New System.Drawing.Point(78, 439)
        Me.AxFvxFileAccess1.Name = "AxFvxFileAccess1"
        Me.AxFvxFileAccess1.OcxState = CType(resources.GetObject("AxFvxFileAccess1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxFileAccess1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxFileAccess1.TabIndex = 48
        '
        'AxFvxImage1
        '
        Me.AxFvxImage1.Enabled = True
        Me.AxFvxImage1.Location = New System.Drawing.Point(105, 439)
        Me.AxFvxImage1.Name = "AxFvxImage1"
        Me.AxFvxImage1.OcxState = CType(resources.GetObject("AxFvxImage1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxImage1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxImage1.TabIndex = 49
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 614)
        Me.Controls.Add(Me.AxFvxImage1)
        Me.Controls.Add(Me.AxFvxFileAccess1)
        Me.Controls.Add(Me.AxFvxPerformanceCounter1)
        Me.Controls.Add(Me.AxFvxDisplayEx1)
        Me.Controls.Add(Me.AxFvxVideo_Zenlalia1)
        Me.Controls.Add(Me.btnSaveImage)
        Me.Controls.Add(Me.btnResetVideoConfFile)
        Me.Controls.Add(Me.chkAScope)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmbTrigger)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGrabTime)
        Me.Controls.Add(Me.btnFreerun)
        Me.Controls.Add(Me.btnGrab)
        Me.Name = "frmMain"
        Me.Text = "FVXSample - 高精細カメラ取込"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.AxFvxVideo_Zenlalia1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxDisplayEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxPerformanceCounter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxFileAccess1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTrigger As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGrabTime As System.Windows.Forms.TextBox
    Friend WithEvents btnFreerun As System.Windows.Forms.Button
    Friend WithEvents btnGrab As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDispFull As System.Windows.Forms.Button
    Friend WithEvents btnDisp1 As System.Windows.Forms.Button
    Friend WithEvents btnDispPlus As System.Windows.Forms.Button
    Friend WithEvents btnDispMinus As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAScope As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveImage As System.Windows.Forms.Button
    Friend WithEvents btnResetVideoConfFile As System.Windows.Forms.Button
    Friend WithEvents AxFvxVideo_Zenlalia1 As AxTalvoRa.AxFvxVideo_Zenlalia
    Friend WithEvents AxFvxDisplayEx1 As AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx
    Friend WithEvents AxFvxPerformanceCounter1 As AxFVXCOMPERFORMANCECOUNTERLib.AxFvxPerformanceCounter
    Friend WithEvents AxFvxFileAccess1 As AxFVXCOMFILEACCESSLib.AxFvxFileAccess
    Friend WithEvents AxFvxImage1 As AxFVXCOMIMAGELib.AxFvxImage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
