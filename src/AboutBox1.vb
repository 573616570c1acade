Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' タイトルが未設定の場合は、EXE ファイルの名前を使用して設定します。
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' The caption reuses whichever title was chosen above, so it always matches the label.
        Me.Text = String.Format("{0} のバージョン情報", ApplicationTitle.Text)
        ' アセンブリのバージョンと著作権情報を設定します。
        Version.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
