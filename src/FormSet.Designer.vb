<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSet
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEditor = New System.Windows.Forms.TextBox()
        Me.txtFastX = New System.Windows.Forms.TextBox()
        Me.txtFastY = New System.Windows.Forms.TextBox()
        Me.txtFastZ = New System.Windows.Forms.TextBox()
        Me.txtG00Hosei = New System.Windows.Forms.TextBox()
        Me.txtG01Hosei = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "エディタ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "早送りＸ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "早送りＹ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "早送りＺ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "G00補正"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "G01補正"
        '
        'txtEditor
        '
        Me.txtEditor.Location = New System.Drawing.Point(150, 20)
        Me.txtEditor.Name = "txtEditor"
        Me.txtEditor.Size = New System.Drawing.Size(200, 19)
        Me.txtEditor.TabIndex = 1
        '
        'txtFastX
        '
        Me.txtFastX.Location = New System.Drawing.Point(150, 50)
        Me.txtFastX.Name = "txtFastX"
        Me.txtFastX.Size = New System.Drawing.Size(100, 19)
        Me.txtFastX.TabIndex = 3
        '
        'txtFastY
        '
        Me.txtFastY.Location = New System.Drawing.Point(150, 80)
        Me.txtFastY.Name = "txtFastY"
        Me.txtFastY.Size = New System.Drawing.Size(100, 19)
        Me.txtFastY.TabIndex = 5
        '
        'txtFastZ
        '
        Me.txtFastZ.Location = New System.Drawing.Point(150, 110)
        Me.txtFastZ.Name = "txtFastZ"
        Me.txtFastZ.Size = New System.Drawing.Size(100, 19)
        Me.txtFastZ.TabIndex = 7
        '
        'txtG00Hosei
        '
        Me.txtG00Hosei.Location = New System.Drawing.Point(150, 140)
        Me.txtG00Hosei.Name = "txtG00Hosei"
        Me.txtG00Hosei.Size = New System.Drawing.Size(100, 19)
        Me.txtG00Hosei.TabIndex = 9
        '
        'txtG01Hosei
        '
        Me.txtG01Hosei.Location = New System.Drawing.Point(150, 170)
        Me.txtG01Hosei.Name = "txtG01Hosei"
        Me.txtG01Hosei.Size = New System.Drawing.Size(100, 19)
        Me.txtG01Hosei.TabIndex = 11
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(150, 210)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 28)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(255, 210)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 28)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FormSet
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(374, 256)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtG01Hosei)
        Me.Controls.Add(Me.txtG00Hosei)
        Me.Controls.Add(Me.txtFastZ)
        Me.Controls.Add(Me.txtFastY)
        Me.Controls.Add(Me.txtFastX)
        Me.Controls.Add(Me.txtEditor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEditor As System.Windows.Forms.TextBox
    Friend WithEvents txtFastX As System.Windows.Forms.TextBox
    Friend WithEvents txtFastY As System.Windows.Forms.TextBox
    Friend WithEvents txtFastZ As System.Windows.Forms.TextBox
    Friend WithEvents txtG00Hosei As System.Windows.Forms.TextBox
    Friend WithEvents txtG01Hosei As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
