''' <summary>
''' Lets the user view and change two saved settings: the card-list folder and whether exit asks for
''' confirmation. Load copies both settings into the controls, and the browse button only edits the
''' text box. Only OK writes the values back and saves them, so Cancel leaves the stored settings
''' untouched.
''' </summary>
Public Class dlgオプション

    Private Sub dlgオプション_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 保存されている設定を表示します。
        txtカードリスト.Text = My.Settings.csvFilePath
        chk終了確認.Checked = My.Settings.m_EndChkMsgBoxShow
    End Sub

    Private Sub btn参照_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn参照.Click
        FolderBrowserDialog1.Description = "カードリストが存在するフォルダを選択してください。"
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        ' Giving the browser the current text as its selected path lets it open on the folder
        ' already chosen.
        FolderBrowserDialog1.SelectedPath = txtカードリスト.Text
        FolderBrowserDialog1.ShowNewFolderButton = False
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtカードリスト.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' 設定を保存します。
        My.Settings.csvFilePath = txtカードリスト.Text
        My.Settings.m_EndChkMsgBoxShow = chk終了確認.Checked
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
