<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm9010VER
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
        Me.Lbl名称 = New System.Windows.Forms.Label
        Me.Lblバージョン = New System.Windows.Forms.Label
        Me.Lbl著作権 = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lbl名称
        '
        Me.Lbl名称.Location = New System.Drawing.Point(12, 12)
        Me.Lbl名称.Name = "Lbl名称"
        Me.Lbl名称.Size = New System.Drawing.Size(270, 20)
        Me.Lbl名称.TabIndex = 0
        '
        'Lblバージョン
        '
        Me.Lblバージョン.Location = New System.Drawing.Point(12, 36)
        Me.Lblバージョン.Name = "Lblバージョン"
        Me.Lblバージョン.Size = New System.Drawing.Size(270, 20)
        Me.Lblバージョン.TabIndex = 1
        '
        'Lbl著作権
        '
        Me.Lbl著作権.Location = New System.Drawing.Point(12, 60)
        Me.Lbl著作権.Name = "Lbl著作権"
        Me.Lbl著作権.Size = New System.Drawing.Size(270, 20)
        Me.Lbl著作権.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(207, 88)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Frm9010VER
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(294, 121)
        Me.Controls.Add(Me.Lbl名称)
        Me.Controls.Add(Me.Lblバージョン)
        Me.Controls.Add(Me.Lbl著作権)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm9010VER"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl名称 As System.Windows.Forms.Label
    Friend WithEvents Lblバージョン As System.Windows.Forms.Label
    Friend WithEvents Lbl著作権 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
