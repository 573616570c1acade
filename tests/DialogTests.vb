Imports System.Reflection
Imports mcdb

''' <summary>The options dialog and the about box.</summary>
Public Class DialogTests
    ''' <summary>
    ''' Open and the dialogs change this shared settings object, so each test sets the values it
    ''' relies on first.
    ''' </summary>
    Private Shared ReadOnly Settings As Global.mcdb.My.MySettings = Global.mcdb.My.MySettings.Default

    <Fact>
    Public Sub OptionsOk_SavesTheChosenFolder_ReloadsTheCatalogue_AndKeepsKnownDeckEntries()
        ' A copy of the sample lists without 炎の小鬼, so a reload from it is visible in the
        ' catalogue.
        Dim other = DataWithout("炎の小鬼")
        Dim shown As Object() = Nothing
        Settings.m_EndChkMsgBoxShow = True
        Using f = Open()
            Add(f, 1, 2)
            ' Records what the dialog shows and queues an answer for the folder browser that btn参照
            ' opens. It then clears the exit check and presses OK.
            Answer(Sub(d)
                       Dim o = DirectCast(d, dlgオプション)
                       shown = {o.txtカードリスト.Text, o.chk終了確認.Checked}
                       Answer(Sub(b) ChooseFolder(b, other))
                       o.btn参照.PerformClick()
                       o.chk終了確認.Checked = False
                       o.OK_Button.PerformClick()
                   End Sub)
            f.オプションOToolStripMenuItem.PerformClick()
            Assert.Equal({DataDir, True}, shown)
            Assert.Equal({other, False}, {Settings.csvFilePath, Settings.m_EndChkMsgBoxShow})
            Assert.Equal(CatalogueTests.Catalogue.Where(Function(n) n <> "炎の小鬼"), f.lstCardName.Items.Cast(Of String)())
            ' After the reload, 水辺の騎士 is expected to stay in the deck while 炎の小鬼, no longer in the
            ' catalogue, is dropped.
            Assert.Equal({"水辺の騎士"}, Deck(f))
        End Using
    End Sub

    <Fact>
    Public Sub OptionsCancel_ChangesNothing_AndTheDialogShowsTheSavedSettingsAgain()
        Dim shown As Object() = Nothing
        Settings.m_EndChkMsgBoxShow = True
        Using f = Open()
            Answer(Sub(d)
                       Dim o = DirectCast(d, dlgオプション)
                       ' Edits made before Cancel must not reach the settings, and the dialog is
                       ' reopened below to show the saved values again.
                       o.txtカードリスト.Text = "/nowhere"
                       o.chk終了確認.Checked = False
                       o.Cancel_Button.PerformClick()
                   End Sub)
            f.オプションOToolStripMenuItem.PerformClick()
            Assert.Equal({DataDir, True}, {Settings.csvFilePath, Settings.m_EndChkMsgBoxShow})
            Answer(Sub(d)
                       Dim o = DirectCast(d, dlgオプション)
                       shown = {o.txtカードリスト.Text, o.chk終了確認.Checked}
                       o.Cancel_Button.PerformClick()
                   End Sub)
            f.オプションOToolStripMenuItem.PerformClick()
            Assert.Equal({DataDir, True}, shown)
            Assert.Equal(CatalogueTests.Catalogue, f.lstCardName.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheTitleVersionAndCopyright_OkClosesIt()
        Dim shown As String() = Nothing
        Dim box As AboutBox1 = Nothing
        Using f = Open()
            Answer(Sub(d)
                       box = DirectCast(d, AboutBox1)
                       ' Reads the three labels before OK closes the box, for comparison with the
                       ' assembly's own attributes.
                       shown = {box.ApplicationTitle.Text, box.Version.Text, box.Copyright.Text}
                       box.OKButton.PerformClick()
                   End Sub)
            f.バージョン情報AToolStripMenuItem.PerformClick()
            Dim program = GetType(Form1).Assembly
            Assert.Equal({program.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, "バージョン " & program.GetName().Version.ToString(),
                          program.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright}, shown)
            Assert.Equal("Monster Collection Deck Builder", shown(0))
            ' OK is expected to close the box, so it is no longer visible.
            Assert.False(box.Visible)
        End Using
    End Sub
End Class
