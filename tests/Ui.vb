Imports System.Reflection
Imports mcdb

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program joins it: events are raised through the controls' own On... methods,
''' and modal dialogs are answered from a timer on the same message loop.
''' </summary>
Module Ui
    Public ReadOnly DataDir As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Public ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")

    ''' <summary>Shows Form1 on the given card-list folder, answering the dialogs its Load opens.</summary>
    Function Open(Optional folder As String = Nothing, Optional answers As Action(Of Form)() = Nothing) As Form1
        Global.mcdb.My.MySettings.Default.csvFilePath = If(folder, DataDir)
        Dim f As New Form1()
        If answers IsNot Nothing Then Answer(answers)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Adds catalogue rows to the deck by double-clicking them.</summary>
    Sub Add(f As Form1, ParamArray rows As Integer())
        For Each row In rows
            f.lstCardName.SelectedIndex = row
            Raise(f.lstCardName, "OnDoubleClick", EventArgs.Empty)
        Next
    End Sub

    Function Deck(f As Form1) As String()
        Return f.lstDeck.Items.Cast(Of String)().ToArray()
    End Function

    Sub Raise(c As Control, name As String, e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Hands each dialog that opens from now on, in order, to the next answer. Form1 is left alone.
    ''' </summary>
    Sub Answer(ParamArray answers As Action(Of Form)())
        Dim seen = Application.OpenForms.Cast(Of Form)().ToList()
        Dim n = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick,
            Sub()
                Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Visible AndAlso Not TypeOf o Is Form1 AndAlso Not seen.Contains(o))
                If d Is Nothing Then Return
                seen.Add(d)
                n += 1
                If n = answers.Length Then t.Stop()
                answers(n - 1)(d)
            End Sub
        t.Start()
    End Sub

    ''' <summary>The text of Mono's message box.</summary>
    Function MessageText(d As Form) As String
        Return CStr(d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
    End Function

    ''' <summary>Types a path into a save or open dialog and presses its Save or Open button.</summary>
    Sub ChooseFile(d As Form, path As String)
        d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
        d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>Expands the folder dialog's tree down to a folder, selects it and presses OK.</summary>
    Sub ChooseFolder(d As Form, path As String)
        Dim tree = d.Controls.OfType(Of TreeView)().First()
        Dim node = tree.Nodes(0)
        Dim realPath = Function(n As TreeNode) If(CStr(n.GetType().GetProperty("RealPath").GetValue(n)), "").TrimEnd("/"c)
        Do Until realPath(node) = path
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(c) (path & "/").StartsWith(realPath(c) & "/"))
        Loop
        tree.SelectedNode = node
        d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    ''' <summary>A copy of the sample card lists without the rows that hold the given card name.</summary>
    Function DataWithout(name As String) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        For Each csv In IO.Directory.GetFiles(DataDir)
            Dim lines = IO.File.ReadAllLines(csv, ShiftJis).Where(Function(l) Not l.Split(","c)(3).Equals(name))
            IO.File.WriteAllLines(IO.Path.Combine(dir, IO.Path.GetFileName(csv)), lines, ShiftJis)
        Next
        Return dir
    End Function
End Module
