<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm9020CANCEL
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
        Me.Lbl件数 = New System.Windows.Forms.Label
        Me.Btnキャンセル = New System.Windows.Forms.Button
        Me.Pgb処理 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Lbl件数
        '
        Me.Lbl件数.AutoEllipsis = True
        Me.Lbl件数.Location = New System.Drawing.Point(0, 1)
        Me.Lbl件数.Name = "Lbl件数"
        Me.Lbl件数.Size = New System.Drawing.Size(95, 22)
        Me.Lbl件数.TabIndex = 0
        Me.Lbl件数.Text = "9999999/9999999"
        Me.Lbl件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Btnキャンセル
        '
        Me.Btnキャンセル.Location = New System.Drawing.Point(100, 51)
        Me.Btnキャンセル.Name = "Btnキャンセル"
        Me.Btnキャンセル.Size = New System.Drawing.Size(100, 23)
        Me.Btnキャンセル.TabIndex = 0
        Me.Btnキャンセル.Text = "キャンセル"
        Me.Btnキャンセル.UseVisualStyleBackColor = True
        '
        'Pgb処理
        '
        Me.Pgb処理.Location = New System.Drawing.Point(2, 24)
        Me.Pgb処理.Name = "Pgb処理"
        Me.Pgb処理.Size = New System.Drawing.Size(290, 23)
        Me.Pgb処理.TabIndex = 1
        Me.Pgb処理.Value = 50
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(95, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 22)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "処理中"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm9020CANCEL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 78)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Pgb処理)
        Me.Controls.Add(Me.Btnキャンセル)
        Me.Controls.Add(Me.Lbl件数)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm9020CANCEL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "処理中"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl件数 As System.Windows.Forms.Label
    Friend WithEvents Btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents Pgb処理 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
