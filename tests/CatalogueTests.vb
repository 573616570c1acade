Imports mcdb

''' <summary>Loading the catalogue, showing a card, searching.</summary>
Public Class CatalogueTests
    ''' <summary>
    ''' The fourteen names expected from the sample data, with a ■ heading row before each of the
    ''' five lists: units, battle spells, consumables, equipment and terrain. Other test classes
    ''' reuse it as the full catalogue.
    ''' </summary>
    Public Shared ReadOnly Catalogue As String() = {
        "■■■ユニット■■■", "炎の小鬼", "水辺の騎士", "火吹き蜥蜴", "蒸気の精霊",
        "■■■戦闘スペル■■■", "火炎の矢", "癒しの水", "■■■消耗品■■■", "回復の薬",
        "■■■装備品■■■", "鉄の剣", "■■■地形■■■", "火山"}

    <Fact>
    Public Sub Load_FillsTheCatalogueFromTheFiveListsInOrder()
        Using f = Open()
            Assert.Equal(Catalogue, f.lstCardName.Items.Cast(Of String)())
            Assert.Equal(Catalogue, f.カード.Select(Function(row) row(0)))
            ' Column 11 holds the kind. Heading rows carry インデックス, and consumables and equipment
            ' both map to アイテム.
            Assert.Equal({"インデックス", "ユニット", "ユニット", "ユニット", "ユニット", "インデックス", "戦闘スペル", "戦闘スペル",
                          "インデックス", "アイテム", "インデックス", "アイテム", "インデックス", "地形"}, f.カード.Select(Function(row) row(11)))
            Assert.Equal(22, f.cboFindTarget.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Load_AsksForTheFolderWhenTheUnitListIsMissing_AndRemembersIt()
        Dim said As String = Nothing
        ' A fresh empty folder, so ユニット.csv cannot be found in it.
        Dim empty = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' The first answer records and closes the not-found message. The second picks the sample
        ' folder in the folder dialog that follows, and that choice is expected to be saved and
        ' loaded.
        Using f = Open(empty, {Sub(d)
                                   said = MessageText(d)
                                   d.Close()
                               End Sub,
                               Sub(d) ChooseFolder(d, DataDir)})
            Assert.Equal(empty & "\ユニット.csv が見つかりませんでした。", said)
            Assert.Equal(DataDir, Global.mcdb.My.MySettings.Default.csvFilePath)
            Assert.Equal(Catalogue, f.lstCardName.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub Load_WithASpellListMissing_AndTheCloseCancelled_KeepsTheUnitsAndTheSearch()
        Dim said As String = Nothing
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' Only the unit list is copied, so loading stops at the next list, 戦闘スペル.csv.
        IO.File.Copy(IO.Path.Combine(DataDir, "ユニット.csv"), IO.Path.Combine(dir, "ユニット.csv"))
        Global.mcdb.My.MySettings.Default.m_EndChkMsgBoxShow = True
        ' With exit confirmation on, the second dialog is answered with Cancel, and the form is
        ' expected to stay open with what it had already loaded.
        Using f = Open(dir, {Sub(d)
                                 said = MessageText(d)
                                 d.Close()
                             End Sub,
                             Sub(d) d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()})
            Assert.Equal(dir & "\戦闘スペル.csv が見つかりませんでした。", said)
            ' Only the heading and the four units remain, that is Take(5), with row 0 selected and
            ' the search targets still filled.
            Assert.Equal(Catalogue.Take(5), f.lstCardName.Items.Cast(Of String)())
            Assert.Equal(0, f.lstCardName.SelectedIndex)
            Assert.Equal(22, f.cboFindTarget.Items.Count)
        End Using
    End Sub

    ''' <summary>The colour of the most saturated ink that DrawItem puts on a row.</summary>
    Private Shared Function Ink(f As Form1, index As Integer) As Color
        ' Draws the row into an off-screen 200×20 bitmap through the list's own OnDrawItem
        ' handler, on white with black as the default fore colour.
        Using bmp As New Bitmap(200, 20), g = Graphics.FromImage(bmp)
            Raise(f.lstCardName, "OnDrawItem", New DrawItemEventArgs(g, f.lstCardName.Font, New Rectangle(0, 0, 200, 20), index, DrawItemState.None, Color.Black, Color.White))
            Dim inks = From x In Enumerable.Range(0, 200) From y In Enumerable.Range(0, 20) Select bmp.GetPixel(x, y)
            ' Picks the pixel with the lowest R+G+B sum, so the text wins over the background. For
            ' example, red sums to 255 against white's 765, and orange (255,165,0) to 420.
            Return inks.OrderBy(Function(c) CInt(c.R) + c.G + c.B).First()
        End Using
    End Function

    <Fact>
    Public Sub CatalogueNames_AreColouredBySingleElement_ElseByKind()
        Using f = Open()
            ' Row 1 (炎の小鬼) is expected red and row 2 (水辺の騎士) blue, while row 4 and heading row 0
            ' are expected black and row 9 (回復の薬) orange.
            Assert.Equal(Color.Red.ToArgb(), Ink(f, 1).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), Ink(f, 2).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), Ink(f, 4).ToArgb())
            Assert.Equal(Color.Orange.ToArgb(), Ink(f, 9).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), Ink(f, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SelectingACard_ShowsItsFields_FilledRarity_AndInstantSummonLevel()
        Using f = Open()
            ' Row 2's level is expected white on black and row 1's black on white. The test name
            ' ties the white-on-black colouring to instant summon level.
            f.lstCardName.SelectedIndex = 2
            Assert.Equal({"水辺の騎士", "人間", "★", "1", "水", "ユニット", "絵師二"},
                         {f.txtカード名.Text, f.txt種族.Text, f.txt出現頻度.Text, f.txtレベル.Text, f.txt属性.Text, f.txt種類.Text, f.txtイラストレーター.Text})
            Assert.Equal({Color.White, Color.Black}, {f.txtレベル.ForeColor, f.txtレベル.BackColor})
            f.lstCardName.SelectedIndex = 1
            ' Row 1 stores ○ in column 3 (see the next test), but the box is expected to show ●.
            Assert.Equal("●", f.txt出現頻度.Text)
            Assert.Equal({Color.Black, Color.White}, {f.txtレベル.ForeColor, f.txtレベル.BackColor})
            ' The box shows one more line break than column 12 of row 1 holds.
            Assert.Equal("4" & vbCrLf & "先制攻撃" & vbCrLf & vbCrLf, f.txt常備能力.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EachLoader_MapsItsFieldsIntoTheCatalogueColumns()
        Using f = Open()
            ' Rows 1, 6, 9, 11 and 13 are the first unit, battle spell, consumable, equipment and
            ' terrain rows of Catalogue.
            Dim unit = f.カード(1), spell = f.カード(6), item = f.カード(9), equipment = f.カード(11), land = f.カード(13)
            ' Columns 1 to 19 of a unit row, in order. Multi-line fields end in vbCrLf.
            Assert.Equal({"妖魔", "1", "○", "3", "不可", "火", "1", "3", "2", "通常", "ユニット", "4" & vbCrLf & "先制攻撃" & vbCrLf, vbCrLf,
                          "燃える小さな鬼。" & vbCrLf & "夜に踊る。", "絵師一", "101", "A", "1", "基本セット"}, unit.Skip(1).Take(19))
            ' Like units, spells keep the element in column 6 and cost and effect in columns 12
            ' and 13, and they leave column 4 empty.
            Assert.Equal({"火", "コスト：2" & vbCrLf, "敵ユニット1体に3ダメージ" & vbCrLf, "○", ""}, {spell(6), spell(12), spell(13), spell(3), spell(4)})
            ' For items, column 6 holds the list the row came from, 消耗品 or 装備品, where units and
            ' spells hold an element.
            Assert.Equal({"消耗品", "コスト：1" & vbCrLf & "使い捨て" & vbCrLf, "防御力+1" & vbCrLf}, {item(6), item(12), item(13)})
            Assert.Equal({"装備品", "コスト：2" & vbCrLf & "装備" & vbCrLf, "攻撃力+2"}, {equipment(6), equipment(12), equipment(13)})
            Assert.Equal({"2", "火", "1" & vbCrLf & "噴火" & vbCrLf, "火のユニットに+1"}, {land(4), land(6), land(12), land(13)})
            ' Columns 20 and 21 of row 4 (蒸気の精霊) are expected to carry 再録 and 試作.
            Assert.Equal({"再録", "試作"}, {f.カード(4)(20), f.カード(4)(21)})
        End Using
    End Sub

    ''' <summary>
    ''' Sets the search text, clicks the given button and returns where the selection landed, which
    ''' the tests read as the row found.
    ''' </summary>
    Private Shared Function Find(f As Form1, button As Button, text As String) As Integer
        f.txtFind.Text = text
        button.PerformClick()
        Return f.lstCardName.SelectedIndex
    End Function

    <Fact>
    Public Sub SearchForward_FindsEachPartialMatch_AndWrapsToTheTop()
        Using f = Open()
            ' Forward from row 0, partial matches on 火 are rows 3, 6 and 13, and the fourth search
            ' wraps to 3. Row 1 (炎の小鬼) is never hit because its name lacks 火.
            Assert.Equal({3, 6, 13, 3}, Enumerable.Range(0, 4).Select(Function(i) Find(f, f.btnForward, "火")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SearchBackward_WrapsToTheBottom()
        Using f = Open()
            f.lstCardName.SelectedIndex = 1
            ' Backward from row 1, the search wraps to the bottom at 13, then finds 6 and 3, and
            ' wraps to 13 again.
            Assert.Equal({13, 6, 3, 13}, Enumerable.Range(0, 4).Select(Function(i) Find(f, f.btnBackward, "火")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ExactMatch_OnAnotherField_SkipsWhatOnlyContainsTheText()
        Using f = Open()
            ' The combo index is set from the column enumeration, so the test relies on the
            ' entries following the column order.
            f.cboFindTarget.SelectedIndex = colカード.属性
            f.chk完全一致.Checked = True
            ' With exact match on the element, rows 1, 3 and 6 are found. With it off, searching
            ' from row 3 is expected to reach row 4, whose element only contains 火.
            Assert.Equal({1, 3, 6}, Enumerable.Range(0, 3).Select(Function(i) Find(f, f.btnForward, "火")).ToArray())
            f.chk完全一致.Checked = False
            f.lstCardName.SelectedIndex = 3
            Assert.Equal(4, Find(f, f.btnForward, "火"))
        End Using
    End Sub

    <Fact>
    Public Sub Search_WithNoMatch_SaysSo_AndKeepsTheSelection()
        Dim said As String = Nothing
        Using f = Open()
            f.lstCardName.SelectedIndex = 2
            ' The answer records and closes the message raised when nothing matches.
            Answer(Sub(d)
                       said = MessageText(d)
                       d.Close()
                   End Sub)
            ' A failed backward search is expected to leave row 2 selected.
            Assert.Equal(2, Find(f, f.btnBackward, "存在しない"))
            Assert.Equal("カードが見つかりませんでした。", said)
        End Using
    End Sub
End Class
