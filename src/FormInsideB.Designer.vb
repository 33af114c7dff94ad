<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInsideB
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnExe = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtDepth = New System.Windows.Forms.TextBox()
        Me.txtYend = New System.Windows.Forms.TextBox()
        Me.txtXHaba = New System.Windows.Forms.TextBox()
        Me.txtYstart = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtRad = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtZrapid = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnDisp = New System.Windows.Forms.Button()
        Me.RdoBtnYes = New System.Windows.Forms.RadioButton()
        Me.RdoBtnNo = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RdoBtn1way = New System.Windows.Forms.RadioButton()
        Me.RdoBtn2way = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.BtnDispCheck = New System.Windows.Forms.Button()
        Me.txtFile2 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnEditC = New System.Windows.Forms.Button()
        Me.BtnTimeA = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtSpeed = New System.Windows.Forms.TextBox()
        Me.txtNokosi = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtZkirikomi = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtFeed = New System.Windows.Forms.TextBox()
        Me.txtDia = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExe
        '
        Me.btnExe.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnExe.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExe.Location = New System.Drawing.Point(472, 575)
        Me.btnExe.Name = "btnExe"
        Me.btnExe.Size = New System.Drawing.Size(109, 36)
        Me.btnExe.TabIndex = 8
        Me.btnExe.Text = "実行"
        Me.btnExe.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "内側R面"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(19, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(277, 42)
        Me.Panel1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(125, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ボールエンド"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(18, 575)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 15)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "     ファイル名："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(18, 496)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "書き込みフォルダー："
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(267, 122)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 15)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "mm"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 125)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 15)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Ｍ．Ｙ軸開始座標："
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(267, 151)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 15)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "mm"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(267, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 15)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "mm"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(268, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 15)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "mm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 15)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Ｌ．コーナー半径："
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Ｉ．早送りＺ高さ："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 15)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Ｎ．Ｙ軸終了座標："
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.txtDepth)
        Me.Panel3.Controls.Add(Me.txtYend)
        Me.Panel3.Controls.Add(Me.txtXHaba)
        Me.Panel3.Controls.Add(Me.txtYstart)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.txtRad)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.txtZrapid)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Location = New System.Drawing.Point(368, 290)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(328, 183)
        Me.Panel3.TabIndex = 2
        '
        'txtDepth
        '
        Me.txtDepth.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDepth.Location = New System.Drawing.Point(178, 63)
        Me.txtDepth.Name = "txtDepth"
        Me.txtDepth.Size = New System.Drawing.Size(84, 22)
        Me.txtDepth.TabIndex = 3
        '
        'txtYend
        '
        Me.txtYend.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYend.Location = New System.Drawing.Point(177, 151)
        Me.txtYend.Name = "txtYend"
        Me.txtYend.Size = New System.Drawing.Size(84, 22)
        Me.txtYend.TabIndex = 6
        '
        'txtXHaba
        '
        Me.txtXHaba.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtXHaba.Location = New System.Drawing.Point(178, 33)
        Me.txtXHaba.Name = "txtXHaba"
        Me.txtXHaba.Size = New System.Drawing.Size(84, 22)
        Me.txtXHaba.TabIndex = 2
        '
        'txtYstart
        '
        Me.txtYstart.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYstart.Location = New System.Drawing.Point(177, 123)
        Me.txtYstart.Name = "txtYstart"
        Me.txtYstart.Size = New System.Drawing.Size(84, 22)
        Me.txtYstart.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(11, 36)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 15)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "Ｊ．幅："
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(268, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 15)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "mm"
        '
        'txtRad
        '
        Me.txtRad.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRad.Location = New System.Drawing.Point(177, 92)
        Me.txtRad.Name = "txtRad"
        Me.txtRad.Size = New System.Drawing.Size(84, 22)
        Me.txtRad.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 66)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 15)
        Me.Label34.TabIndex = 49
        Me.Label34.Text = "Ｋ．深さ（＋値）："
        '
        'txtZrapid
        '
        Me.txtZrapid.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZrapid.Location = New System.Drawing.Point(178, 4)
        Me.txtZrapid.Name = "txtZrapid"
        Me.txtZrapid.Size = New System.Drawing.Size(84, 22)
        Me.txtZrapid.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(268, 62)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 15)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "mm"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(587, 575)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(109, 36)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnSelect.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(497, 512)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(81, 27)
        Me.btnSelect.TabIndex = 6
        Me.btnSelect.Text = "選択"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'txtDir
        '
        Me.txtDir.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDir.Location = New System.Drawing.Point(18, 515)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(473, 22)
        Me.txtDir.TabIndex = 5
        '
        'txtFile
        '
        Me.txtFile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile.Location = New System.Drawing.Point(118, 571)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(191, 23)
        Me.txtFile.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Yellow
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(346, 258)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(195, 16)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Ｙ軸原点は任意の位置でＯＫ"
        '
        'BtnDisp
        '
        Me.BtnDisp.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.BtnDisp.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDisp.Location = New System.Drawing.Point(587, 540)
        Me.BtnDisp.Name = "BtnDisp"
        Me.BtnDisp.Size = New System.Drawing.Size(109, 29)
        Me.BtnDisp.TabIndex = 9
        Me.BtnDisp.Text = "ＮＣ表示"
        Me.BtnDisp.UseVisualStyleBackColor = False
        '
        'RdoBtnYes
        '
        Me.RdoBtnYes.AutoSize = True
        Me.RdoBtnYes.Location = New System.Drawing.Point(47, 7)
        Me.RdoBtnYes.Name = "RdoBtnYes"
        Me.RdoBtnYes.Size = New System.Drawing.Size(41, 16)
        Me.RdoBtnYes.TabIndex = 1
        Me.RdoBtnYes.Text = "あり"
        Me.RdoBtnYes.UseVisualStyleBackColor = True
        '
        'RdoBtnNo
        '
        Me.RdoBtnNo.AutoSize = True
        Me.RdoBtnNo.Checked = True
        Me.RdoBtnNo.Location = New System.Drawing.Point(94, 7)
        Me.RdoBtnNo.Name = "RdoBtnNo"
        Me.RdoBtnNo.Size = New System.Drawing.Size(42, 16)
        Me.RdoBtnNo.TabIndex = 2
        Me.RdoBtnNo.TabStop = True
        Me.RdoBtnNo.Text = "なし"
        Me.RdoBtnNo.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Controls.Add(Me.RdoBtnYes)
        Me.Panel6.Controls.Add(Me.RdoBtnNo)
        Me.Panel6.Location = New System.Drawing.Point(18, 461)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(156, 32)
        Me.Panel6.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 16)
        Me.Label32.TabIndex = 43
        Me.Label32.Text = "G92"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.RdoBtn1way)
        Me.Panel7.Controls.Add(Me.RdoBtn2way)
        Me.Panel7.Location = New System.Drawing.Point(185, 461)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(148, 32)
        Me.Panel7.TabIndex = 4
        '
        'RdoBtn1way
        '
        Me.RdoBtn1way.AutoSize = True
        Me.RdoBtn1way.Location = New System.Drawing.Point(15, 7)
        Me.RdoBtn1way.Name = "RdoBtn1way"
        Me.RdoBtn1way.Size = New System.Drawing.Size(59, 16)
        Me.RdoBtn1way.TabIndex = 1
        Me.RdoBtn1way.Text = "一方向"
        Me.RdoBtn1way.UseVisualStyleBackColor = True
        '
        'RdoBtn2way
        '
        Me.RdoBtn2way.AutoSize = True
        Me.RdoBtn2way.Checked = True
        Me.RdoBtn2way.Location = New System.Drawing.Point(85, 7)
        Me.RdoBtn2way.Name = "RdoBtn2way"
        Me.RdoBtn2way.Size = New System.Drawing.Size(47, 16)
        Me.RdoBtn2way.TabIndex = 2
        Me.RdoBtn2way.TabStop = True
        Me.RdoBtn2way.Text = "往復"
        Me.RdoBtn2way.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(560, 484)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(154, 16)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "-- Graphic Display --"
        '
        'BtnDispCheck
        '
        Me.BtnDispCheck.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.BtnDispCheck.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDispCheck.Location = New System.Drawing.Point(587, 504)
        Me.BtnDispCheck.Name = "BtnDispCheck"
        Me.BtnDispCheck.Size = New System.Drawing.Size(109, 29)
        Me.BtnDispCheck.TabIndex = 53
        Me.BtnDispCheck.Text = "チェック表示"
        Me.BtnDispCheck.UseVisualStyleBackColor = False
        '
        'txtFile2
        '
        Me.txtFile2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile2.Location = New System.Drawing.Point(118, 543)
        Me.txtFile2.Name = "txtFile2"
        Me.txtFile2.Size = New System.Drawing.Size(191, 23)
        Me.txtFile2.TabIndex = 51
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(21, 546)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 15)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "チェックファイル："
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnEdit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(315, 571)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 26)
        Me.btnEdit.TabIndex = 187
        Me.btnEdit.Text = "編集"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnEditC
        '
        Me.btnEditC.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnEditC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEditC.Location = New System.Drawing.Point(315, 541)
        Me.btnEditC.Name = "btnEditC"
        Me.btnEditC.Size = New System.Drawing.Size(64, 26)
        Me.btnEditC.TabIndex = 188
        Me.btnEditC.Text = "編集"
        Me.btnEditC.UseVisualStyleBackColor = False
        '
        'BtnTimeA
        '
        Me.BtnTimeA.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.BtnTimeA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnTimeA.Location = New System.Drawing.Point(385, 570)
        Me.BtnTimeA.Name = "BtnTimeA"
        Me.BtnTimeA.Size = New System.Drawing.Size(65, 26)
        Me.BtnTimeA.TabIndex = 205
        Me.BtnTimeA.Text = "時間"
        Me.BtnTimeA.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtSpeed)
        Me.Panel2.Controls.Add(Me.txtNokosi)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.txtZkirikomi)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.txtFeed)
        Me.Panel2.Controls.Add(Me.txtDia)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Location = New System.Drawing.Point(18, 301)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(313, 154)
        Me.Panel2.TabIndex = 206
        '
        'txtSpeed
        '
        Me.txtSpeed.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeed.Location = New System.Drawing.Point(142, 65)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(84, 22)
        Me.txtSpeed.TabIndex = 3
        '
        'txtNokosi
        '
        Me.txtNokosi.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNokosi.Location = New System.Drawing.Point(165, 123)
        Me.txtNokosi.Name = "txtNokosi"
        Me.txtNokosi.Size = New System.Drawing.Size(61, 22)
        Me.txtNokosi.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(15, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 15)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "回転数："
        '
        'txtZkirikomi
        '
        Me.txtZkirikomi.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZkirikomi.Location = New System.Drawing.Point(165, 94)
        Me.txtZkirikomi.Name = "txtZkirikomi"
        Me.txtZkirikomi.Size = New System.Drawing.Size(61, 22)
        Me.txtZkirikomi.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(232, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(57, 15)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "rev/min"
        '
        'txtFeed
        '
        Me.txtFeed.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeed.Location = New System.Drawing.Point(142, 36)
        Me.txtFeed.Name = "txtFeed"
        Me.txtFeed.Size = New System.Drawing.Size(84, 22)
        Me.txtFeed.TabIndex = 2
        '
        'txtDia
        '
        Me.txtDia.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDia.Location = New System.Drawing.Point(142, 5)
        Me.txtDia.Name = "txtDia"
        Me.txtDia.Size = New System.Drawing.Size(84, 22)
        Me.txtDia.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(232, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 15)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Ｄ．残し量："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 15)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "送り速度："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Ａ．直径："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(232, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "mm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(231, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 15)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "mm/min"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(98, 15)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Ｃ．表面ピッチ："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(231, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "mm"
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnRead.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRead.Location = New System.Drawing.Point(368, 478)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(113, 29)
        Me.btnRead.TabIndex = 208
        Me.btnRead.Text = "データ読み込み"
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = My.Resources.Resources.ball30a
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(41, 55)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(244, 238)
        Me.Panel5.TabIndex = 25
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.UchigawaBall
        Me.PictureBox1.Location = New System.Drawing.Point(332, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(364, 277)
        Me.PictureBox1.TabIndex = 45
        Me.PictureBox1.TabStop = False
        '
        'FormInsideB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.ClientSize = New System.Drawing.Size(721, 621)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnTimeA)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnEditC)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.BtnDispCheck)
        Me.Controls.Add(Me.txtFile2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.BtnDisp)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnExe)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormInsideB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "内側Ｒ面　ボールエンドミル"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnExe As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents txtYend As System.Windows.Forms.TextBox
    Friend WithEvents txtYstart As System.Windows.Forms.TextBox
    Friend WithEvents txtRad As System.Windows.Forms.TextBox
    Friend WithEvents txtZrapid As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BtnDisp As System.Windows.Forms.Button
    Friend WithEvents RdoBtnYes As System.Windows.Forms.RadioButton
    Friend WithEvents RdoBtnNo As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents RdoBtn1way As System.Windows.Forms.RadioButton
    Friend WithEvents RdoBtn2way As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtDepth As System.Windows.Forms.TextBox
    Friend WithEvents txtXHaba As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents BtnDispCheck As System.Windows.Forms.Button
    Friend WithEvents txtFile2 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnEditC As System.Windows.Forms.Button
    Friend WithEvents BtnTimeA As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents txtNokosi As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtZkirikomi As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtFeed As System.Windows.Forms.TextBox
    Friend WithEvents txtDia As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnRead As System.Windows.Forms.Button
End Class
