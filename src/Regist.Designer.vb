<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.L_User = New System.Windows.Forms.Label()
        Me.TB_User = New System.Windows.Forms.TextBox()
        Me.L_Pass = New System.Windows.Forms.Label()
        Me.TB_Pass = New System.Windows.Forms.TextBox()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_User
        '
        Me.L_User.AutoSize = True
        Me.L_User.Location = New System.Drawing.Point(12, 15)
        Me.L_User.Name = "L_User"
        Me.L_User.Text = "ユーザーID"
        '
        'TB_User
        '
        Me.TB_User.Location = New System.Drawing.Point(90, 12)
        Me.TB_User.Name = "TB_User"
        Me.TB_User.Size = New System.Drawing.Size(180, 19)
        Me.TB_User.TabIndex = 0
        '
        'L_Pass
        '
        Me.L_Pass.AutoSize = True
        Me.L_Pass.Location = New System.Drawing.Point(12, 42)
        Me.L_Pass.Name = "L_Pass"
        Me.L_Pass.Text = "パスワード"
        '
        'TB_Pass
        '
        Me.TB_Pass.Location = New System.Drawing.Point(90, 39)
        Me.TB_Pass.Name = "TB_Pass"
        Me.TB_Pass.Size = New System.Drawing.Size(180, 19)
        Me.TB_Pass.TabIndex = 1
        Me.TB_Pass.UseSystemPasswordChar = True
        '
        'BT_OK
        '
        Me.BT_OK.Location = New System.Drawing.Point(114, 72)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 28)
        Me.BT_OK.TabIndex = 2
        Me.BT_OK.Text = "OK"
        '
        'BT_Cancel
        '
        Me.BT_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BT_Cancel.Location = New System.Drawing.Point(195, 72)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(75, 28)
        Me.BT_Cancel.TabIndex = 3
        Me.BT_Cancel.Text = "キャンセル"
        '
        'Regist
        '
        Me.AcceptButton = Me.BT_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BT_Cancel
        Me.ClientSize = New System.Drawing.Size(284, 112)
        Me.Controls.Add(Me.L_User)
        Me.Controls.Add(Me.TB_User)
        Me.Controls.Add(Me.L_Pass)
        Me.Controls.Add(Me.TB_Pass)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.BT_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Regist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "利用制限の解除"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_User As System.Windows.Forms.Label
    Friend WithEvents TB_User As System.Windows.Forms.TextBox
    Friend WithEvents L_Pass As System.Windows.Forms.Label
    Friend WithEvents TB_Pass As System.Windows.Forms.TextBox
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
End Class
