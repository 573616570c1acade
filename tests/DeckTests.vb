Imports mcdb

''' <summary>Adding, using, clearing, saving and opening the deck.</summary>
Public Class DeckTests
    <Fact>
    Public Sub DoubleClickingACard_AddsIt_AHeadingRowIsIgnored()
        Using f = Open()
            ' Double-clicks row 1 and then heading row 0, and only the first is expected to add a
            ' card.
            Add(f, 1, 0)
            Assert.Equal({"炎の小鬼"}, Deck(f))
            Assert.Equal("1", f.txtデック枚数.Text)
            ' The status line names the card in 《》 and gives the new count after a full-width
            ' space.
            Assert.Equal("《炎の小鬼》をデックに追加しました。　デック枚数：1", f.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Deck_IsSortedByKind_ThenElement_ThenLevel()
        Using f = Open()
            ' Cards are added in reverse catalogue order with 火吹き蜥蜴 last. The units are still
            ' expected first, then the spell, consumable, equipment and terrain, whatever the
            ' order of adding.
            Add(f, 13, 11, 9, 7, 4, 2, 1, 3)
            Assert.Equal({"火吹き蜥蜴", "炎の小鬼", "水辺の騎士", "蒸気の精霊", "癒しの水", "回復の薬", "鉄の剣", "火山"}, Deck(f))
        End Using
    End Sub

    Private Shared Function Dragged(name As String) As DragEventArgs
        ' Carries the name as text, with key state 1 (left button down), all four effects allowed
        ' and none chosen yet.
        Return New DragEventArgs(New DataObject(name), 1, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link Or DragDropEffects.Scroll, DragDropEffects.None)
    End Function

    <Fact>
    Public Sub DroppingACard_AddsItSorted_AHeadingRowIsRefused()
        Using f = Open()
            Add(f, 2)
            Dim card = Dragged("炎の小鬼"), heading = Dragged("■■■地形■■■")
            Raise(f.lstDeck, "OnDragOver", card)
            Raise(f.lstDeck, "OnDragOver", heading)
            ' DragOver is expected to offer Move for a card name and None for a heading.
            Assert.Equal({DragDropEffects.Move, DragDropEffects.None}, {card.Effect, heading.Effect})
            Raise(f.lstDeck, "OnDragDrop", card)
            Raise(f.lstDeck, "OnDragDrop", heading)
            ' The dropped card is expected before 水辺の騎士 rather than at the end, and the heading
            ' adds nothing.
            Assert.Equal({"炎の小鬼", "水辺の騎士"}, Deck(f))
            Assert.Equal("《炎の小鬼》をデックに追加しました。　デック枚数：2", f.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PressingOnACard_AndDraggingItOntoTheDeck_AddsIt()
        Using f = Open()
            f.TabControl1.SelectedTab = f.TabPage2
            ' Lets the tab switch lay out before screen points are computed from the lists.
            Application.DoEvents()
            Dim card = f.lstCardName.PointToScreen(f.lstCardName.GetItemRectangle(1).Location + New Size(10, 5))
            Dim target = f.lstDeck.PointToScreen(New Point(60, 60))
            ' xdotool presses the left button 10,5 pixels inside row 1 and moves 10 pixels so the
            ' press becomes a drag. It then pauses over the deck, nudges, and releases the button.
            Dim mouse = Process.Start("xdotool", $"mousemove {card.X} {card.Y} mousedown 1 mousemove {card.X + 10} {card.Y + 10} sleep 0.3 " &
                                      $"mousemove {target.X} {target.Y} sleep 0.3 mousemove {target.X + 2} {target.Y + 2} sleep 0.3 mouseup 1")
            Dim until = Date.Now.AddSeconds(10)
            ' xdotool runs in another process, so events are pumped here until the deck gains an
            ' entry or ten seconds pass.
            Do Until f.lstDeck.Items.Count > 0 OrElse Date.Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            mouse.WaitForExit()
            Assert.Equal({"炎の小鬼"}, Deck(f))
        End Using
    End Sub

    <Fact>
    Public Sub ARightButtonPressDuringADrag_CancelsIt()
        Using f = Open()
            Dim left As New QueryContinueDragEventArgs(1, False, DragAction.Continue)
            ' Button state 1 Or 2 means left and right are both down, and only that case is
            ' expected to cancel.
            Dim right As New QueryContinueDragEventArgs(1 Or 2, False, DragAction.Continue)
            Raise(f.lstCardName, "OnQueryContinueDrag", left)
            Raise(f.lstCardName, "OnQueryContinueDrag", right)
            Assert.Equal({DragAction.Continue, DragAction.Cancel}, {left.Action, right.Action})
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickingADeckEntry_JumpsToTheCard()
        Using f = Open()
            Add(f, 13, 2)
            f.TabControl1.SelectedTab = f.TabPage2
            f.lstDeck.SelectedIndex = 1
            ' After sorting, deck entry 1 is 火山, so the catalogue is expected to move to its row
            ' 13 and the first tab to come forward.
            Raise(f.lstDeck, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(13, f.lstCardName.SelectedIndex)
            Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)
        End Using
    End Sub

    Private Shared Sub DoubleClickDeck(f As Form1, button As MouseButtons)
        ' A mouse-down with click count 2 followed by a mouse-up plays a double click, and the
        ' button passed decides whether the entry is removed.
        Raise(f.lstDeck, "OnMouseDown", New MouseEventArgs(button, 2, 5, 5, 0))
        Raise(f.lstDeck, "OnMouseUp", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub ARightButtonDoubleClick_RemovesTheEntry_ALeftOneDoesNot()
        Using f = Open()
            Add(f, 13, 2)
            f.lstDeck.SelectedIndex = 0
            ' Entry 0 after sorting is 水辺の騎士. A left double click keeps both entries, and a right
            ' one removes it and leaves 火山.
            DoubleClickDeck(f, MouseButtons.Left)
            Assert.Equal(2, f.lstDeck.Items.Count)
            DoubleClickDeck(f, MouseButtons.Right)
            Assert.Equal({"火山"}, Deck(f))
            Assert.Equal("1", f.txtデック枚数.Text)
            Assert.Equal("《水辺の騎士》をデックから削除しました。　デック枚数：1", f.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheDeck_AndRestoresThePlainTitle()
        Using f = Open()
            Add(f, 13, 2)
            ' Tag is expected to hold the plain title. The caption gets a suffix as it would after
            ' a save, and clearing should drop it.
            f.Text = f.Tag.ToString() & " - deck"
            f.TabControl1.SelectedTab = f.TabPage2
            f.btnClrDeck.PerformClick()
            Assert.Empty(Deck(f))
            Assert.Equal({"0", "Monster Collection Deck Builder", "デックをクリアしました。"}, {f.txtデック枚数.Text, f.Text, f.ToolStripStatusLabel1.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesOneNameALineInShiftJis_TheSummonerLineLast()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".dec")
        Using f = Open()
            Add(f, 7, 1)
            Answer(Sub(d) ChooseFile(d, path))
            f.デックを保存SToolStripMenuItem.PerformClick()
            Dim nl = Environment.NewLine
            ' Expects Shift_JIS names sorted by kind, one per line, and then an empty last line
            ' for the summoner, since none was entered.
            Assert.Equal(ShiftJis.GetBytes("炎の小鬼" & nl & "癒しの水" & nl & nl), IO.File.ReadAllBytes(path))
            Assert.Equal("Monster Collection Deck Builder - " & IO.Path.GetFileNameWithoutExtension(path), f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Open_RebuildsTheSortedDeck_SkippingUnknownNames_TheLastLineIsTheSummoner()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".dec")
        ' The names are out of order, one is unknown, and the summoner sits on the last line.
        IO.File.WriteAllLines(path, {"癒しの水", "知らないカード", "水辺の騎士", "炎の小鬼", "召喚術師ガイア"}, ShiftJis)
        Using f = Open()
            f.TabControl1.SelectedTab = f.TabPage2
            Answer(Sub(d) ChooseFile(d, path))
            f.btnOpenDeck.PerformClick()
            ' The unknown name is dropped, the rest are sorted, and the last line goes to the
            ' summoner box rather than the deck.
            Assert.Equal({"炎の小鬼", "水辺の騎士", "癒しの水"}, Deck(f))
            Assert.Equal("3", f.txtデック枚数.Text)
            Assert.Equal("召喚術師ガイア", f.txt召喚術師.Text)
            Assert.Equal("Monster Collection Deck Builder - " & IO.Path.GetFileNameWithoutExtension(path), f.Text)
            Assert.Same(f.TabPage2, f.TabControl1.SelectedTab)
        End Using
    End Sub
End Class
