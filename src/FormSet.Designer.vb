<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEditor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFastX = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFastY = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFastZ = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtG00Hosei = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtG01Hosei = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "テキストエディター："
        '
        'txtEditor
        '
        Me.txtEditor.Location = New System.Drawing.Point(150, 20)
        Me.txtEditor.Name = "txtEditor"
        Me.txtEditor.Size = New System.Drawing.Size(260, 19)
        Me.txtEditor.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ｘ軸早送り速度："
        '
        'txtFastX
        '
        Me.txtFastX.Location = New System.Drawing.Point(150, 52)
        Me.txtFastX.Name = "txtFastX"
        Me.txtFastX.Size = New System.Drawing.Size(100, 19)
        Me.txtFastX.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Ｙ軸早送り速度："
        '
        'txtFastY
        '
        Me.txtFastY.Location = New System.Drawing.Point(150, 84)
        Me.txtFastY.Name = "txtFastY"
        Me.txtFastY.Size = New System.Drawing.Size(100, 19)
        Me.txtFastY.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ｚ軸早送り速度："
        '
        'txtFastZ
        '
        Me.txtFastZ.Location = New System.Drawing.Point(150, 116)
        Me.txtFastZ.Name = "txtFastZ"
        Me.txtFastZ.Size = New System.Drawing.Size(100, 19)
        Me.txtFastZ.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "早送り時間補正："
        '
        'txtG00Hosei
        '
        Me.txtG00Hosei.Location = New System.Drawing.Point(150, 148)
        Me.txtG00Hosei.Name = "txtG00Hosei"
        Me.txtG00Hosei.Size = New System.Drawing.Size(100, 19)
        Me.txtG00Hosei.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "切削時間補正："
        '
        'txtG01Hosei
        '
        Me.txtG01Hosei.Location = New System.Drawing.Point(150, 180)
        Me.txtG01Hosei.Name = "txtG01Hosei"
        Me.txtG01Hosei.Size = New System.Drawing.Size(100, 19)
        Me.txtG01Hosei.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(260, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "mm/min"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(260, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "mm/min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(260, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "mm/min"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(230, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 30)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(325, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 30)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FormSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 265)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEditor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFastX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFastY)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFastZ)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtG00Hosei)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtG01Hosei)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEditor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFastX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFastY As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFastZ As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtG00Hosei As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtG01Hosei As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
