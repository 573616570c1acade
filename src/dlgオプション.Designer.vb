<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgオプション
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

    ' メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    ' Windows フォーム デザイナーを使用して変更できます。  
    ' コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtカードリスト = New System.Windows.Forms.TextBox()
        Me.btn参照 = New System.Windows.Forms.Button()
        Me.chk終了確認 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "カードリストのフォルダ："
        '
        'txtカードリスト
        '
        Me.txtカードリスト.Location = New System.Drawing.Point(12, 33)
        Me.txtカードリスト.Name = "txtカードリスト"
        Me.txtカードリスト.Size = New System.Drawing.Size(300, 19)
        Me.txtカードリスト.TabIndex = 1
        '
        'btn参照
        '
        Me.btn参照.Location = New System.Drawing.Point(318, 31)
        Me.btn参照.Name = "btn参照"
        Me.btn参照.Size = New System.Drawing.Size(67, 23)
        Me.btn参照.TabIndex = 2
        Me.btn参照.Text = "参照..."
        '
        'chk終了確認
        '
        Me.chk終了確認.AutoSize = True
        Me.chk終了確認.Location = New System.Drawing.Point(12, 66)
        Me.chk終了確認.Name = "chk終了確認"
        Me.chk終了確認.TabIndex = 3
        Me.chk終了確認.Text = "終了時に確認する"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(237, 100)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(318, 100)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dlgオプション
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(397, 135)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtカードリスト)
        Me.Controls.Add(Me.btn参照)
        Me.Controls.Add(Me.chk終了確認)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgオプション"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtカードリスト As System.Windows.Forms.TextBox
    Friend WithEvents btn参照 As System.Windows.Forms.Button
    Friend WithEvents chk終了確認 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
