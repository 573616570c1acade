' Loads a card catalogue from five Shift_JIS CSV files in the folder kept in
' My.Settings.csvFilePath, covering units, battle spells, consumables, equipment and terrain. It
' flattens them into カード, adding one 22-column row for each CSV line so that lstCardName item n
' and カード row n describe the same card, header lines included. Selecting a list item fills the
' detail boxes, and the search buttons scan one カード column chosen in cboFindTarget. Double-click
' or drag-and-drop copies names into lstDeck, and SortDeck then reorders the deck by looking each
' name up in カード. A deck is saved as one name per line with the summoner last, and the options
' dialog rebuilds the whole catalogue.
Imports System.Threading
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    ''' <summary>
    ''' Merged catalogue that the list, the search, the drawing and SortDeck all read by index.
    ''' Column 0 is the name, 4 the level, 6 the attribute, 11 the kind ("ユニット", "戦闘スペル", "アイテム",
    ''' "地形", or "インデックス" for a section header row), and 12 and 13 are ability texts.
    ''' </summary>
    Public カード As String()() 'クラス
    ''' <summary>
    ''' Raw rows of one CSV file each. MakeCardList pads every row to 26 fields (indices 0 to 25)
    ''' and writes the kind tag into field 25.
    ''' </summary>
    Public ユニット As String()()
    Public 地形 As String()()
    Public 消耗品 As String()()
    Public 装備品 As String()()
    Public 戦闘スペル As String()()
    Public 儀式スペル As String()()
    Public 召喚術師 As String()()
    ''' <summary>
    ''' Path of the CSV being read. MakeCardList reassigns it to each further file in turn, so after
    ''' loading it names the last file tried; the options handler resets it to the unit file before
    ''' reloading.
    ''' </summary>
    Public csvFileFullPath As String = My.Settings.csvFilePath & "\ユニット.csv"
    ''' <summary>
    ''' Point.Empty means no left press is pending. MouseDown sets it, and MouseUp and a started
    ''' drag clear it, so MouseMove can begin a drag only between a press and its release.
    ''' </summary>
    Private mouseDownPoint As Point = Point.Empty

    Public Sub New()
        InitializeComponent()
        ' Only MouseDown is attached here; MouseMove and MouseUp are attached in Form1_Load after
        ' MakeCardList, so the drag code cannot run before the list has been filled.
        AddHandler lstCardName.MouseDown, AddressOf lstCardName_MouseDown
    End Sub
    
#Region "▼初期化"
    ''' <summary>
    ''' The splash is shown for two seconds on the UI thread. DoEvents before the sleep lets it
    ''' paint, and DoEvents after Close removes it from the screen before loading starts.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SplashScreen1.Show()
        My.Application.DoEvents()
        Thread.Sleep(2000)
        
        SplashScreen1.Close()
        My.Application.DoEvents()
        
        ' MakeCardList fills lstCardName and カード row for row; it may call Me.Close when a file is
        ' missing, which raises FormClosing while Load is still running.
        MakeCardList()
        
        '-----------------------------------------------------------------
        ' ドラッグの開始時のイベントハンドラの登録
        AddHandler lstCardName.MouseMove, AddressOf lstCardName_MouseMove
        AddHandler lstCardName.MouseUp, AddressOf lstCardName_MouseUp
    End Sub

    Private Sub Form1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Activate()
        lstCardName.Focus()
    End Sub
#End Region
    
#Region "▲終了操作"
    ''' <summary>
    ''' With the confirmation setting off, End stops the process at once. With it on, Cancel keeps
    ''' the form, and OK also ends through End rather than letting the close continue.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If My.Settings.m_EndChkMsgBoxShow = False Then
            End
        End If
        If MessageBox.Show("Monster Collection Deck Builder を終了します。", Me.Text, MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        Else
            End
        End If
    End Sub
#End Region

#Region "▼ヘルプメニュー"

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

#End Region

#Region "▼カードリスト操作"
    ''' <summary>
    ''' Reads the files in a fixed order (unit, battle spell, consumable, equipment, terrain), and
    ''' each file's rows are appended to カード after the previous ones. Each source line adds exactly
    ''' one list item and one カード row, header lines included, which keeps list indices and カード
    ''' indices equal. Line breaks in field text end up as CRLF so they display in multi-line
    ''' TextBoxes.
    ''' </summary>
    Private Sub MakeCardList()
        ' These styles are set on the form itself; the two list boxes are painted by their own
        ' DrawItem handlers below.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        
        ' Repeats until the unit CSV exists. A chosen folder is saved to My.Settings, so later
        ' starts look there first.
        While File.Exists(csvFileFullPath) = False
            MessageBox.Show(csvFileFullPath & " が見つかりませんでした。")
            FolderBrowserDialog1.Description = "カードリストが存在するフォルダを選択してください。"
            FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
            FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            FolderBrowserDialog1.ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.csvFilePath = FolderBrowserDialog1.SelectedPath
                My.Settings.Save()
                csvFileFullPath = My.Settings.csvFilePath & "\ユニット.csv"
            Else
                ' Close raises FormClosing. If the user cancels that close, the loop runs again
                ' because the file is still missing, and it asks for a folder once more.
                Me.Close()
            End If
        End While

        ' i indexes rows of the source array, m indexes rows of カード, and j indexes fields.
        Dim i, j, m As Integer
        Dim oneString As String
        Dim stringArray() As String
        
        'ユニット
        Using objParser As New TextFieldParser(csvFileFullPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            i = 0
            objParser.TextFieldType = FieldType.Delimited
            objParser.SetDelimiters(",")
            While Not objParser.EndOfData()
                ' The outer array grows by one slot per line. ReadFields returns as many fields as
                ' the line has, and ReDim Preserve then pads the row with Nothing or cuts it to 26
                ' elements, so any field past index 25 is dropped.
                ReDim Preserve ユニット(i)
                ユニット(i) = objParser.ReadFields
                ReDim Preserve ユニット(i)(25)
                ユニット(i)(25) = "ユニット"
                '<br>を改行に補正
                For j = 0 To 25
                    ' The padded elements are Nothing. VB string comparison treats Nothing as
                    ' equal to "", so this turns both into "" before the String methods below are
                    ' called on them.
                    If ユニット(i)(j) = Nothing Then
                        ユニット(i)(j) = ""
                    End If
                    ' A line break inside a quoted field arrives as a bare LF, and a literal
                    ' backslash-n sequence in the text is also turned into CRLF, the line break a
                    ' TextBox shows.
                    If ユニット(i)(j).IndexOf(vbLf) <> -1 Then
                        ユニット(i)(j) = ユニット(i)(j).Replace(vbLf, vbCrLf)
                    End If
                    ユニット(i)(j) = ユニット(i)(j).Replace("\n", vbCrLf)
                Next
                ' A row whose name field (3) is "カード名" is the file's header. It becomes a section
                ' row shown as "■■■ユニット■■■" and is tagged インデックス, which AddDeck, drag-and-drop and
                ' the merge loops all skip.
                If ユニット(i)(3) = "カード名" Then
                    lstCardName.Items.Add("■■■ユニット■■■")
                    ユニット(i)(3) = "■■■ユニット■■■"
                    ユニット(i)(25) = "インデックス"
                Else
                    lstCardName.Items.Add(ユニット(i)(3))
                End If
                i += 1
            End While
        End Using
        
        '統合リスト
        i = 0
        ' In this first block i and m stay equal, because both start at 0 and i advances on both
        ' paths. Columns are mapped as 1←4, 2←16, 3←17, 4..10←5..11, 13←15, 14←19, 15←18, 16←1,
        ' 17←0, 18←22, 19←2, 20←21 and 21←24.
        For m = 0 To ユニット.Length - 1
            ReDim Preserve カード(m)
            ReDim Preserve カード(m)(21)
            For j = 0 To 21
                カード(m)(j) = ""
            Next
            カード(m)(0) = ユニット(i)(3)
            カード(m)(11) = ユニット(i)(25)
            ' A header row keeps just its name and the インデックス tag, with every other column "". i
            ' still advances so the next source row lands in the next カード row.
            If カード(m)(11) = "インデックス" Then
                i += 1
                Continue For
            End If
            カード(m)(1) = ユニット(i)(4)
            カード(m)(2) = ユニット(i)(16)
            カード(m)(3) = ユニット(i)(17)
            カード(m)(4) = ユニット(i)(5)
            カード(m)(5) = ユニット(i)(6)
            カード(m)(6) = ユニット(i)(7)
            カード(m)(7) = ユニット(i)(8)
            カード(m)(8) = ユニット(i)(9)
            カード(m)(9) = ユニット(i)(10)
            カード(m)(10) = ユニット(i)(11)
            ' Column 12 joins fields 12 and 13 when they are non-empty, then always field 14, each
            ' followed by CRLF. For example "A", "" and "B" give "A\r\nB\r\n". A unit with all
            ' three empty still gets "\r\n", so column 12 is never empty for units.
            If ユニット(i)(12) <> "" Then
                カード(m)(12) = カード(m)(12) + ユニット(i)(12) + vbCrLf
            End If
            If ユニット(i)(13) <> "" Then
                カード(m)(12) = カード(m)(12) + ユニット(i)(13) + vbCrLf
            End If
            カード(m)(12) = カード(m)(12) + ユニット(i)(14) + vbCrLf
            カード(m)(13) = カード(m)(13) + ユニット(i)(15) + vbCrLf
            カード(m)(14) = ユニット(i)(19)
            カード(m)(15) = ユニット(i)(18)
            カード(m)(16) = ユニット(i)(1)
            カード(m)(17) = ユニット(i)(0)
            カード(m)(18) = ユニット(i)(22)
            カード(m)(19) = ユニット(i)(2)
            カード(m)(20) = ユニット(i)(21)
            カード(m)(21) = ユニット(i)(24)
            i += 1
        Next
        
        ' Every further file must exist. A missing one shows a message, asks the form to close,
        ' and jumps to 読込終了, which skips that file and all the later ones.
        csvFileFullPath = My.Settings.csvFilePath & "\戦闘スペル.csv"
        If File.Exists(csvFileFullPath) = False Then
            MessageBox.Show(csvFileFullPath & " が見つかりませんでした。")
            Me.Close()
            GoTo 読込終了
        End If
        
        '戦闘スペル
        Using objParser As New TextFieldParser(csvFileFullPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            i = 0
            objParser.TextFieldType = FieldType.Delimited
            objParser.SetDelimiters(",")
            While Not objParser.EndOfData()
                ReDim Preserve 戦闘スペル(i)
                戦闘スペル(i) = objParser.ReadFields
                ReDim Preserve 戦闘スペル(i)(25)
                戦闘スペル(i)(25) = "戦闘スペル"
                '<br>を改行に補正
                For j = 0 To 25
                    If 戦闘スペル(i)(j) = Nothing Then
                        戦闘スペル(i)(j) = ""
                    End If
                    If 戦闘スペル(i)(j).IndexOf(vbLf) <> -1 Then
                        戦闘スペル(i)(j) = 戦闘スペル(i)(j).Replace(vbLf, vbCrLf)
                    End If
                    戦闘スペル(i)(j) = 戦闘スペル(i)(j).Replace("\n", vbCrLf)
                Next
                If 戦闘スペル(i)(3) = "カード名" Then
                    lstCardName.Items.Add("■■■戦闘スペル■■■")
                    戦闘スペル(i)(3) = "■■■戦闘スペル■■■"
                    戦闘スペル(i)(25) = "インデックス"
                Else
                    lstCardName.Items.Add(戦闘スペル(i)(3))
                End If
                i += 1
            End While
        End Using
        
        '統合リスト
        i = 0
        ' m starts at the current length of カード, so these rows are appended. VB evaluates the For
        ' bounds once, before the ReDim calls grow the array. For example, with 120 rows already
        ' present and 30 spell lines, m runs 120..149 while i runs 0..29.
        For m = カード.Length() To カード.Length() + 戦闘スペル.Length() - 1
            ReDim Preserve カード(m)
            ReDim Preserve カード(m)(21)
            For j = 0 To 21
                カード(m)(j) = ""
            Next
            カード(m)(0) = 戦闘スペル(i)(3)
            カード(m)(11) = 戦闘スペル(i)(25)
            If カード(m)(11) = "インデックス" Then
                i += 1
                Continue For
            End If
            カード(m)(1) = ""
            カード(m)(3) = 戦闘スペル(i)(17)
            カード(m)(4) = ""
            カード(m)(5) = ""
            カード(m)(6) = 戦闘スペル(i)(7)
            カード(m)(8) = ""
            カード(m)(9) = ""
            カード(m)(10) = ""
            ' Columns 2 and 7 are not assigned for spells, so they keep the "" set by the clearing
            ' loop. The cost is prefixed with "コスト：" inside the ability text of column 12.
            If 戦闘スペル(i)(13) <> "" Then
                カード(m)(12) = カード(m)(12) + "コスト：" + 戦闘スペル(i)(13) + vbCrLf
            End If
            If 戦闘スペル(i)(15) <> "" Then
                カード(m)(13) = カード(m)(13) + 戦闘スペル(i)(15) + vbCrLf
            End If
            カード(m)(14) = 戦闘スペル(i)(19)
            カード(m)(15) = 戦闘スペル(i)(18)
            カード(m)(16) = 戦闘スペル(i)(1)
            カード(m)(17) = 戦闘スペル(i)(0)
            カード(m)(18) = 戦闘スペル(i)(22)
            カード(m)(19) = 戦闘スペル(i)(2)
            カード(m)(20) = 戦闘スペル(i)(21)
            カード(m)(21) = 戦闘スペル(i)(24)
            i += 1
        Next
        
        csvFileFullPath = My.Settings.csvFilePath & "\消耗品.csv"
        If File.Exists(csvFileFullPath) = False Then
            MessageBox.Show(csvFileFullPath & " が見つかりませんでした。")
            Me.Close()
            GoTo 読込終了
        End If
        
        '消耗品
        Using objParser As New TextFieldParser(csvFileFullPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            i = 0
            objParser.TextFieldType = FieldType.Delimited
            objParser.SetDelimiters(",")
            While Not objParser.EndOfData()
                ReDim Preserve 消耗品(i)
                消耗品(i) = objParser.ReadFields
                ReDim Preserve 消耗品(i)(25)
                消耗品(i)(25) = "アイテム"
                '<br>を改行に補正
                For j = 0 To 25
                    If 消耗品(i)(j) = Nothing Then
                        消耗品(i)(j) = ""
                    End If
                    If 消耗品(i)(j).IndexOf(vbLf) <> -1 Then
                        消耗品(i)(j) = 消耗品(i)(j).Replace(vbLf, vbCrLf)
                    End If
                    消耗品(i)(j) = 消耗品(i)(j).Replace("\n", vbCrLf)
                Next
                If 消耗品(i)(3) = "カード名" Then
                    lstCardName.Items.Add("■■■消耗品■■■")
                    消耗品(i)(3) = "■■■消耗品■■■"
                    消耗品(i)(25) = "インデックス"
                Else
                    lstCardName.Items.Add(消耗品(i)(3))
                End If
                i += 1
            End While
        End Using
        
        '統合リスト
        i = 0
        For m = カード.Length() To カード.Length() + 消耗品.Length() - 1
            ReDim Preserve カード(m)
            ReDim Preserve カード(m)(21)
            For j = 0 To 21
                カード(m)(j) = ""
            Next
            カード(m)(0) = 消耗品(i)(3)
            カード(m)(11) = 消耗品(i)(25)
            If カード(m)(11) = "インデックス" Then
                i += 1
                Continue For
            End If
            カード(m)(1) = ""
            カード(m)(3) = 消耗品(i)(17)
            カード(m)(4) = ""
            カード(m)(5) = ""
            カード(m)(6) = 消耗品(i)(7)
            カード(m)(8) = ""
            カード(m)(9) = ""
            カード(m)(10) = ""
            If 消耗品(i)(13) <> "" Then
                カード(m)(12) = カード(m)(12) + "コスト：" + 消耗品(i)(13) + vbCrLf
            End If
            If 消耗品(i)(14) <> "" Then
                カード(m)(12) = カード(m)(12) + 消耗品(i)(14) + vbCrLf
            End If
            カード(m)(13) = カード(m)(13) + 消耗品(i)(15) + vbCrLf
            カード(m)(14) = 消耗品(i)(19)
            カード(m)(15) = 消耗品(i)(18)
            カード(m)(16) = 消耗品(i)(1)
            カード(m)(17) = 消耗品(i)(0)
            カード(m)(18) = 消耗品(i)(22)
            カード(m)(19) = 消耗品(i)(2)
            カード(m)(20) = 消耗品(i)(21)
            カード(m)(21) = 消耗品(i)(24)
            i += 1
        Next
        
        csvFileFullPath = My.Settings.csvFilePath & "\装備品.csv"
        If File.Exists(csvFileFullPath) = False Then
            MessageBox.Show(csvFileFullPath & " が見つかりませんでした。")
            Me.Close()
            GoTo 読込終了
        End If
        
        '装備品
        Using objParser As New TextFieldParser(csvFileFullPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            i = 0
            objParser.TextFieldType = FieldType.Delimited
            objParser.SetDelimiters(",")
            While Not objParser.EndOfData()
                ReDim Preserve 装備品(i)
                装備品(i) = objParser.ReadFields
                ReDim Preserve 装備品(i)(25)
                装備品(i)(25) = "アイテム"
                '<br>を改行に補正
                For j = 0 To 25
                    If 装備品(i)(j) = Nothing Then
                        装備品(i)(j) = ""
                    End If
                    If 装備品(i)(j).IndexOf(vbLf) <> -1 Then
                        装備品(i)(j) = 装備品(i)(j).Replace(vbLf, vbCrLf)
                    End If
                    装備品(i)(j) = 装備品(i)(j).Replace("\n", vbCrLf)
                Next
                If 装備品(i)(3) = "カード名" Then
                    lstCardName.Items.Add("■■■装備品■■■")
                    装備品(i)(3) = "■■■装備品■■■"
                    装備品(i)(25) = "インデックス"
                Else
                    lstCardName.Items.Add(装備品(i)(3))
                End If
                i += 1
            End While
        End Using
        
        '統合リスト
        i = 0
        For m = カード.Length() To カード.Length() + 装備品.Length() - 1
            ReDim Preserve カード(m)
            ReDim Preserve カード(m)(21)
            For j = 0 To 21
                カード(m)(j) = ""
            Next
            カード(m)(0) = 装備品(i)(3)
            カード(m)(11) = 装備品(i)(25)
            If カード(m)(11) = "インデックス" Then
                i += 1
                Continue For
            End If
            カード(m)(1) = ""
            カード(m)(3) = 装備品(i)(17)
            カード(m)(4) = ""
            カード(m)(5) = ""
            カード(m)(6) = 装備品(i)(7)
            カード(m)(8) = ""
            カード(m)(9) = ""
            カード(m)(10) = ""
            If 装備品(i)(13) <> "" Then
                カード(m)(12) = カード(m)(12) + "コスト：" + 装備品(i)(13) + vbCrLf
            End If
            If 装備品(i)(14) <> "" Then
                カード(m)(12) = カード(m)(12) + 装備品(i)(14) + vbCrLf
            End If
            カード(m)(13) = 装備品(i)(15)
            カード(m)(14) = 装備品(i)(19)
            カード(m)(15) = 装備品(i)(18)
            カード(m)(16) = 装備品(i)(1)
            カード(m)(17) = 装備品(i)(0)
            カード(m)(18) = 装備品(i)(22)
            カード(m)(19) = 装備品(i)(2)
            カード(m)(20) = 装備品(i)(21)
            カード(m)(21) = 装備品(i)(24)
            i += 1
        Next
        
        csvFileFullPath = My.Settings.csvFilePath & "\地形.csv"
        If File.Exists(csvFileFullPath) = False Then
            MessageBox.Show(csvFileFullPath & " が見つかりませんでした。")
            Me.Close()
            GoTo 読込終了
        End If
        
        '地形
        Using objParser As New TextFieldParser(csvFileFullPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            i = 0
            objParser.TextFieldType = FieldType.Delimited
            objParser.SetDelimiters(",")
            While Not objParser.EndOfData()
                ReDim Preserve 地形(i)
                地形(i) = objParser.ReadFields
                ReDim Preserve 地形(i)(25)
                地形(i)(25) = "地形"
                '<br>を改行に補正
                For j = 0 To 25
                    If 地形(i)(j) = Nothing Then
                        地形(i)(j) = ""
                    End If
                    If 地形(i)(j).IndexOf(vbLf) <> -1 Then
                        地形(i)(j) = 地形(i)(j).Replace(vbLf, vbCrLf)
                    End If
                    地形(i)(j) = 地形(i)(j).Replace("\n", vbCrLf)
                Next
                If 地形(i)(3) = "カード名" Then
                    lstCardName.Items.Add("■■■地形■■■")
                    地形(i)(3) = "■■■地形■■■"
                    地形(i)(25) = "インデックス"
                Else
                    lstCardName.Items.Add(地形(i)(3))
                End If
                i += 1
            End While
        End Using
        
        '統合リスト
        i = 0
        For m = カード.Length() To カード.Length() + 地形.Length() - 1
            ReDim Preserve カード(m)
            ReDim Preserve カード(m)(21)
            For j = 0 To 21
                カード(m)(j) = ""
            Next
            カード(m)(0) = 地形(i)(3)
            カード(m)(11) = 地形(i)(25)
            If カード(m)(11) = "インデックス" Then
                i += 1
                Continue For
            End If
            カード(m)(1) = ""
            カード(m)(3) = 地形(i)(17)
            カード(m)(4) = 地形(i)(5)
            カード(m)(5) = ""
            カード(m)(6) = 地形(i)(7)
            カード(m)(8) = ""
            カード(m)(9) = ""
            カード(m)(10) = ""
            If 地形(i)(12) <> "" Then
                カード(m)(12) = カード(m)(12) + 地形(i)(12) + vbCrLf
            End If
            If 地形(i)(14) <> "" Then
                カード(m)(12) = カード(m)(12) + 地形(i)(14) + vbCrLf
            End If
            カード(m)(13) = 地形(i)(15)
            カード(m)(14) = 地形(i)(19)
            カード(m)(15) = 地形(i)(18)
            カード(m)(16) = 地形(i)(1)
            カード(m)(17) = 地形(i)(0)
            カード(m)(18) = 地形(i)(22)
            カード(m)(19) = 地形(i)(2)
            カード(m)(20) = 地形(i)(21)
            カード(m)(21) = 地形(i)(24)
            i += 1
        Next

        ' A list that is missing while the close is cancelled ends the loading here, with the rows
        ' read so far.
読込終了:
        ' Setting index 0 raises SelectedIndexChanged, which fills the detail boxes from カード row
        ' 0, the first line of the unit file.
        lstCardName.SelectedIndex = 0
        
        ' The search uses cboFindTarget.SelectedIndex directly as a column index into a カード row.
        ' The nth name of colカード therefore has to describe column n for the search to look in the
        ' column the user picked.
        stringArray = [Enum].GetNames(GetType(colカード))
        For Each oneString In stringArray
            cboFindTarget.Items.Add(oneString)
        Next
        cboFindTarget.SelectedIndex = 0
        
    End Sub

    ''' <summary>
    ''' Relies on list item i and カード row i being the same card. SelectedIndex is -1 while the list
    ''' is cleared, which the next line guards against.
    ''' </summary>
    Private Sub lstCardName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCardName.SelectedIndexChanged
        Dim i As Integer = lstCardName.SelectedIndex
        If i < 0 Then Exit Sub
        txtカード名.Text = カード(i)(0)
        txt種族.Text = カード(i)(1)
        txtブロック.Text = カード(i)(2)
        ' The rarity is shown with filled marks; カード keeps the marks the list gives, for the search.
        txt出現頻度.Text = カード(i)(3).Replace("○", "●").Replace("△", "▲").Replace("◇", "◆").Replace("☆", "★")
        txtレベル.Text = カード(i)(4)
        ' Column 5 "可" shows the level box in inverted colours; any other value gives black on
        ' white.
        If カード(i)(5) = "可" Then
            txtレベル.ForeColor = Color.White
            txtレベル.BackColor = Color.Black
        Else
            txtレベル.ForeColor = Color.Black
            txtレベル.BackColor = Color.White
        End If
        txt属性.Text = カード(i)(6)
        txt英雄点.Text = カード(i)(7)
        txt攻撃力.Text = カード(i)(8)
        txt防御力.Text = カード(i)(9)
        txt進軍タイプ.Text = カード(i)(10)
        txt種類.Text = カード(i)(11)
        txtイラストレーター.Text = カード(i)(15)
        txt常備能力.Text = ""
        If カード(i)(12) <> "" Then
            txt常備能力.Text &= カード(i)(12) & vbCrLf
        End If
        txt特殊能力.Text = ""
        If カード(i)(13) <> "" Then
            txt特殊能力.Text &= カード(i)(13) & vbCrLf
        End If
        txtフレーバーテキスト.Text = カード(i)(14)
        txtカードセット.Text = カード(i)(19)
        txtソート.Text = カード(i)(16)
        txtレギュレーション.Text = カード(i)(17)
        txtステージ.Text = カード(i)(18)
        txt重複.Text = カード(i)(20)
        txt備考.Text = カード(i)(21)
    End Sub
#End Region

#Region "▼カードリスト検索"
    ''' <summary>
    ''' Scans from the row above the selection down to 0, then wraps from the last row down to the
    ''' selection itself. If only the current row matches, it is reselected. For example, with 10
    ''' rows, selection 3 and a match at 7 alone, the first loop checks 2..0 and the second checks
    ''' 9, 8, 7 and selects 7. Header rows take part, with "" in every column but 0 and 11.
    ''' </summary>
    Private Sub btnBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackward.Click
        If lstCardName.SelectedIndex - 1 >= 0 Then
            For i = lstCardName.SelectedIndex - 1 To 0 Step -1
                If chk完全一致.Checked = True Then
                    If カード(i)(cboFindTarget.SelectedIndex).Equals(txtFind.Text) Then
                        lstCardName.SelectedIndex = i
                        Exit Sub
                    End If
                Else
                    ' Substring mode uses String.IndexOf, which returns 0 for an empty search
                    ' text, so an empty box matches the next row scanned.
                    If カード(i)(cboFindTarget.SelectedIndex).IndexOf(txtFind.Text) <> -1 Then
                        lstCardName.SelectedIndex = i
                        Exit Sub
                    End If
                End If
            Next
        End If
        For i = カード.Length() - 1 To lstCardName.SelectedIndex Step -1
            If chk完全一致.Checked = True Then
                If カード(i)(cboFindTarget.SelectedIndex).Equals(txtFind.Text) Then
                    lstCardName.SelectedIndex = i
                    Exit Sub
                End If
            Else
                If カード(i)(cboFindTarget.SelectedIndex).IndexOf(txtFind.Text) <> -1 Then
                    lstCardName.SelectedIndex = i
                    Exit Sub
                End If
            End If
        Next
        MessageBox.Show("カードが見つかりませんでした。")
    End Sub

    ''' <summary>
    ''' Mirror of btnBackward. It scans downward from the row after the selection to the end, then
    ''' wraps from 0 up to and including the selection.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        If lstCardName.SelectedIndex + 1 <= カード.Length() - 1 Then
            For i = lstCardName.SelectedIndex + 1 To カード.Length() - 1
                If chk完全一致.Checked = True Then
                    If カード(i)(cboFindTarget.SelectedIndex).Equals(txtFind.Text) Then
                        lstCardName.SelectedIndex = i
                        Exit Sub
                    End If
                Else
                    If カード(i)(cboFindTarget.SelectedIndex).IndexOf(txtFind.Text) <> -1 Then
                        lstCardName.SelectedIndex = i
                        Exit Sub
                    End If
                End If
            Next
        End If
        For i = 0 To lstCardName.SelectedIndex
            If chk完全一致.Checked = True Then
                If カード(i)(cboFindTarget.SelectedIndex).Equals(txtFind.Text) Then
                    lstCardName.SelectedIndex = i
                    Exit Sub
                End If
            Else
                If カード(i)(cboFindTarget.SelectedIndex).IndexOf(txtFind.Text) <> -1 Then
                    lstCardName.SelectedIndex = i
                    Exit Sub
                End If
            End If
        Next
        MessageBox.Show("カードが見つかりませんでした。")
    End Sub
#End Region

#Region "▼デック,カードリスト表示"

    ''' <summary>
    ''' Double-clicking a list item adds its name to the deck. A header row does nothing, and a row
    ''' tagged 召喚術師 fills the summoner box instead of joining the deck. The count shown is the deck
    ''' list's item count, so the summoner is not counted.
    ''' </summary>
    Private Sub AddDeck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCardName.DoubleClick
        Dim i As Integer = lstCardName.SelectedIndex
        Select Case カード(i)(11)
            Case "インデックス"
                Exit Sub
            Case "召喚術師"
                txt召喚術師.Text = カード(i)(0)
            Case Else
                lstDeck.Items.Add(カード(i)(0))
                lstDeck.SelectedIndex = lstDeck.Items.Count() - 1
        End Select
        txtデック枚数.Text = lstDeck.Items.Count()
        SortDeck()
        ToolStripStatusLabel1.Text = "《" & カード(i)(0) & "》をデックに追加しました。　デック枚数：" + txtデック枚数.Text
    End Sub

    ''' <summary>
    ''' Rebuilds lstDeck through a temporary copy of the matching カード rows, then reorders it in
    ''' three bucket passes: level, then attribute, then kind. Each pass keeps the order left by the
    ''' previous one within a bucket, so in the result kind is the primary key, attribute the
    ''' second, level the third, and catalogue order decides the rest.
    ''' </summary>
    Private Sub SortDeck()
        'デックリスト→写し取り→クリア
        Dim tempデック(lstDeck.Items.Count() - 1)() As String
        Dim j, k, l, m, n, o, p, q, r, s, t, u, v, w, x, y, z, aa, ab, ac, ad, ae, af, ag, ah, ai, aj, ak, al, am, an, ao, ap, aq, ar, icount As Integer
        For j = 0 To lstDeck.Items.Count() - 1
            ReDim Preserve tempデック(j)(21)
        Next
        
        icount = 0
        ' Walks the catalogue in order and takes matching names out of lstDeck. j -= 1 re-checks
        ' the same catalogue row, so a card in the deck twice yields two copies. Names found
        ' nowhere in カード remain in lstDeck and are lost when it is cleared.
        For j = 0 To カード.Length() - 1
            For k = 0 To lstDeck.Items.Count() - 1
                If カード(j)(0) = lstDeck.Items.Item(k) Then
                    tempデック(icount) = カード(j).Clone()
                    icount += 1
                    lstDeck.Items.RemoveAt(k)
                    j -= 1
                    Exit For
                End If
            Next
        Next
        ' Shrinks to the cards actually found. With none found this is ReDim (-1), a zero-length
        ' array, and every later loop does nothing.
        ReDim Preserve tempデック(icount - 1)
        lstDeck.Items.Clear()
        
        'レベル
        For l = 0 To 99
            For m = 0 To tempデック.Length() - 1
                ' Levels are compared as text against "0" to "99", so "3" is placed with l = 3 but
                ' "03" or "" is not. Column 4 is set to "-1" in the temporary copy so a row is
                ' added only once; rows left over keep their order after all the levelled ones.
                If tempデック(m)(4) = l.ToString Then
                    lstDeck.Items.Add(tempデック(m)(0))
                    tempデック(m)(4) = "-1"
                End If
            Next
        Next
        For n = 0 To tempデック.Length() - 1
            If tempデック(n)(4) <> "-1" Then
                lstDeck.Items.Add(tempデック(n)(0))
                tempデック(n)(4) = "-1"
            End If
        Next
        
        '基本リスト写し→クリア
        For o = 0 To lstDeck.Items.Count() - 1
            For p = 0 To カード.Length() - 1
                If カード(p)(0) = lstDeck.Items.Item(o) Then
                    tempデック(o) = カード(p).Clone()
                    Exit For
                End If
            Next
        Next
        lstDeck.Items.Clear()
        
        '属性１
        '地・風・火・水
        For q = 0 To tempデック.Length() - 1
            ' The attribute passes run in the order 火, 水, 土, 風, 聖, 魔, then the two-attribute
            ' pairs, then 消耗品 and 装備品. A row that has been placed gets a full-width space in
            ' column 6.
            If tempデック(q)(6) = "火" Then
                lstDeck.Items.Add(tempデック(q)(0))
                tempデック(q)(6) = "　"
            End If
        Next
        For r = 0 To tempデック.Length() - 1
            If tempデック(r)(6) = "水" Then
                lstDeck.Items.Add(tempデック(r)(0))
                tempデック(r)(6) = "　"
            End If
        Next
        For s = 0 To tempデック.Length() - 1
            If tempデック(s)(6) = "土" Then
                lstDeck.Items.Add(tempデック(s)(0))
                tempデック(s)(6) = "　"
            End If
        Next
        For t = 0 To tempデック.Length() - 1
            If tempデック(t)(6) = "風" Then
                lstDeck.Items.Add(tempデック(t)(0))
                tempデック(t)(6) = "　"
            End If
        Next
        For u = 0 To tempデック.Length() - 1
            If tempデック(u)(6) = "聖" Then
                lstDeck.Items.Add(tempデック(u)(0))
                tempデック(u)(6) = "　"
            End If
        Next
        For v = 0 To tempデック.Length() - 1
            If tempデック(v)(6) = "魔" Then
                lstDeck.Items.Add(tempデック(v)(0))
                tempデック(v)(6) = "　"
            End If
        Next
        '属性１＋属性２
        '地・風・火・水
        For w = 0 To tempデック.Length() - 1
            If tempデック(w)(6) = "火水" Then
                lstDeck.Items.Add(tempデック(w)(0))
                tempデック(w)(6) = "　"
            End If
        Next
        For x = 0 To tempデック.Length() - 1
            If tempデック(x)(6) = "火土" Then
                lstDeck.Items.Add(tempデック(x)(0))
                tempデック(x)(6) = "　"
            End If
        Next
        For y = 0 To tempデック.Length() - 1
            If tempデック(y)(6) = "火風" Then
                lstDeck.Items.Add(tempデック(y)(0))
                tempデック(y)(6) = "　"
            End If
        Next
        For z = 0 To tempデック.Length() - 1
            If tempデック(z)(6) = "火聖" Then
                lstDeck.Items.Add(tempデック(z)(0))
                tempデック(z)(6) = "　"
            End If
        Next
        For aa = 0 To tempデック.Length() - 1
            If tempデック(aa)(6) = "火魔" Then
                lstDeck.Items.Add(tempデック(aa)(0))
                tempデック(aa)(6) = "　"
            End If
        Next
        For ab = 0 To tempデック.Length() - 1
            If tempデック(ab)(6) = "水土" Then
                lstDeck.Items.Add(tempデック(ab)(0))
                tempデック(ab)(6) = "　"
            End If
        Next
        For ac = 0 To tempデック.Length() - 1
            If tempデック(ac)(6) = "水風" Then
                lstDeck.Items.Add(tempデック(ac)(0))
                tempデック(ac)(6) = "　"
            End If
        Next
        For ad = 0 To tempデック.Length() - 1
            If tempデック(ad)(6) = "水聖" Then
                lstDeck.Items.Add(tempデック(ad)(0))
                tempデック(ad)(6) = "　"
            End If
        Next
        For ae = 0 To tempデック.Length() - 1
            If tempデック(ae)(6) = "水魔" Then
                lstDeck.Items.Add(tempデック(ae)(0))
                tempデック(ae)(6) = "　"
            End If
        Next
        For af = 0 To tempデック.Length() - 1
            If tempデック(af)(6) = "土風" Then
                lstDeck.Items.Add(tempデック(af)(0))
                tempデック(af)(6) = "　"
            End If
        Next
        For ag = 0 To tempデック.Length() - 1
            If tempデック(ag)(6) = "土聖" Then
                lstDeck.Items.Add(tempデック(ag)(0))
                tempデック(ag)(6) = "　"
            End If
        Next
        For ah = 0 To tempデック.Length() - 1
            If tempデック(ah)(6) = "土魔" Then
                lstDeck.Items.Add(tempデック(ah)(0))
                tempデック(ah)(6) = "　"
            End If
        Next
        For ai = 0 To tempデック.Length() - 1
            If tempデック(ai)(6) = "風聖" Then
                lstDeck.Items.Add(tempデック(ai)(0))
                tempデック(ai)(6) = "　"
            End If
        Next
        For aj = 0 To tempデック.Length() - 1
            If tempデック(aj)(6) = "風魔" Then
                lstDeck.Items.Add(tempデック(aj)(0))
                tempデック(aj)(6) = "　"
            End If
        Next
        For ak = 0 To tempデック.Length() - 1
            If tempデック(ak)(6) = "聖魔" Then
                lstDeck.Items.Add(tempデック(ak)(0))
                tempデック(ak)(6) = "　"
            End If
        Next
        
        
        For al = 0 To tempデック.Length() - 1
            If tempデック(al)(6) = "消耗品" Then
                lstDeck.Items.Add(tempデック(al)(0))
                tempデック(al)(6) = "　"
            End If
        Next
        For am = 0 To tempデック.Length() - 1
            If tempデック(am)(6) = "装備品" Then
                lstDeck.Items.Add(tempデック(am)(0))
                tempデック(am)(6) = "　"
            End If
        Next
        ' Every row whose column 6 matched none of the values above goes last, in its current
        ' order.
        For an = 0 To tempデック.Length() - 1
            If tempデック(an)(6) <> "　" Then
                lstDeck.Items.Add(tempデック(an)(0))
            End If
        Next
        
        '基本リスト写し→クリア
        For ao = 0 To lstDeck.Items.Count() - 1
            ' The rows are copied from カード again because the attribute pass overwrote column 6
            ' with the full-width space.
            For ap = 0 To カード.Length() - 1
                If カード(ap)(0) = lstDeck.Items.Item(ao) Then
                    tempデック(ao) = カード(ap).Clone()
                    Exit For
                End If
            Next
        Next
        lstDeck.Items.Clear()
        
        'ユニット
        For aq = 0 To tempデック.Length() - 1
            If tempデック(aq)(11) = "ユニット" Then
                lstDeck.Items.Add(tempデック(aq)(0))
                tempデック(aq)(11) = "　"
            End If
        Next
        '戦闘スペル
        For ar = 0 To tempデック.Length() - 1
            If tempデック(ar)(11) = "戦闘スペル" Then
                lstDeck.Items.Add(tempデック(ar)(0))
                tempデック(ar)(11) = "　"
            End If
        Next
        'アイテム
        For [as] = 0 To tempデック.Length() - 1
            If tempデック([as])(11) = "アイテム" Then
                lstDeck.Items.Add(tempデック([as])(0))
                tempデック([as])(11) = "　"
            End If
        Next
        '地形
        For at = 0 To tempデック.Length() - 1
            If tempデック(at)(11) = "地形" Then
                lstDeck.Items.Add(tempデック(at)(0))
                tempデック(at)(11) = "　"
            End If
        Next
        '儀式スペル
        For au = 0 To tempデック.Length() - 1
            If tempデック(au)(11) = "儀式スペル" Then
                lstDeck.Items.Add(tempデック(au)(0))
                tempデック(au)(11) = "　"
            End If
        Next
        For av = 0 To tempデック.Length() - 1
            If tempデック(av)(11) <> "　" Then
                lstDeck.Items.Add(tempデック(av)(0))
            End If
        Next
        
    End Sub

    ''' <summary>
    ''' Tag holds the base window title, and saving or opening a deck appends the file name to it;
    ''' clearing restores the bare title.
    ''' </summary>
    Private Sub btnClrDeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrDeck.Click
        ClrDeck()
        Me.Text = Tag.ToString
        ToolStripStatusLabel1.Text = "デックをクリアしました。"
    End Sub

    ''' <summary>
    ''' Empties the summoner box and the deck and sets the count box to "0".
    ''' </summary>
    Private Sub ClrDeck()
        Me.txt召喚術師.Clear()
        Me.lstDeck.Items.Clear()
        txtデック枚数.Text = lstDeck.Items.Count()
    End Sub

    ''' <summary>
    ''' Selects the first catalogue row whose name equals the summoner box and switches to TabPage1,
    ''' so the card's details are shown. Nothing happens when no row matches.
    ''' </summary>
    Private Sub txt召喚術師_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt召喚術師.DoubleClick
        For j = 0 To カード.Length() - 1
            If カード(j)(0) = txt召喚術師.Text Then
                Me.lstCardName.SelectedIndex = j
                TabControl1.SelectedTab = TabPage1
                lstCardName.Focus()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same jump for the selected deck entry, using the first catalogue row with that name.
    ''' </summary>
    Private Sub lstDeck_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDeck.DoubleClick
        For j = 0 To カード.Length() - 1
            If カード(j)(0) = lstDeck.SelectedItem Then
                Me.lstCardName.SelectedIndex = j
                TabControl1.SelectedTab = TabPage1
                lstCardName.Focus()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes only the selected deck entry; with no selection nothing changes.
    ''' </summary>
    Private Sub DelDeck()
        If lstDeck.SelectedIndex >= 0 Then
            Dim name As String = lstDeck.Items.Item(lstDeck.SelectedIndex())
            lstDeck.Items.RemoveAt(lstDeck.SelectedIndex())
            txtデック枚数.Text = lstDeck.Items.Count()
            ToolStripStatusLabel1.Text = "《" & name & "》をデックから削除しました。　デック枚数：" + txtデック枚数.Text
        End If
    End Sub

    ''' <summary>
    ''' Click count of the last press on lstDeck. MouseUp deletes the selected entry only when that
    ''' press was a double click and the released button is the right one.
    ''' </summary>
    Dim eClicks As Integer
    Private Sub lstDeck_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDeck.MouseDown
        eClicks = e.Clicks
    End Sub

    Private Sub lstDeck_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDeck.MouseUp
        If eClicks = 2 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                DelDeck()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Owner-drawn deck entries are coloured by looking the name up in カード. One-attribute cards get
    ''' their own colour, アイテム rows orange, and the rest black, which includes two-attribute cards.
    ''' </summary>
    Private Sub lstDeck_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstDeck.DrawItem
        Dim myBrush As Brush
        If e.Index < 0 Then
            Return
        End If
        Dim i As Integer
        For i = 0 To カード.Length() - 1
            If カード(i)(0) = lstDeck.Items(e.Index) Then
                Exit For
            End If
        Next
        ' When no catalogue row has that name, i ends at the array length and the entry is not
        ' drawn at all, not even its background.
        If i >= カード.Length Then Exit Sub
        Select Case カード(i)(6)
            Case "火"
                myBrush = New SolidBrush(Color.Red)
            Case "水"
                myBrush = New SolidBrush(Color.Blue)
            Case "土"
                myBrush = New SolidBrush(Color.Green)
            Case "風"
                myBrush = New SolidBrush(Color.Purple)
            Case "聖"
                myBrush = New SolidBrush(Color.DarkGoldenrod)
            Case "魔"
                myBrush = New SolidBrush(Color.Brown)
            Case Else
                Select Case カード(i)(11)
                    Case "アイテム"
                        myBrush = New SolidBrush(Color.Orange)
                    Case Else
                        myBrush = New SolidBrush(Color.Black)
                End Select
        End Select
        e.DrawBackground()
        e.Graphics.DrawString _
            (lstDeck.Items(e.Index).ToString, e.Font, myBrush, _
            e.Bounds, StringFormat.GenericDefault)
        ' A brush is created for every item drawn, so it is disposed here.
        myBrush.Dispose()
    End Sub

    Private Sub lstCardName_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstCardName.DrawItem
        Dim myBrush As Brush
        If e.Index < 0 Then
            Return
        End If
        ' Indexes カード directly by item index, which depends on the list and カード being aligned.
        ' This is why the options handler suspends redrawing while both are rebuilt.
        Select Case カード(e.Index)(6)
            Case "火"
                myBrush = New SolidBrush(Color.Red)
            Case "水"
                myBrush = New SolidBrush(Color.Blue)
            Case "土"
                myBrush = New SolidBrush(Color.Green)
            Case "風"
                myBrush = New SolidBrush(Color.Purple)
            Case "聖"
                myBrush = New SolidBrush(Color.DarkGoldenrod)
            Case "魔"
                myBrush = New SolidBrush(Color.Brown)
            Case Else
                Select Case カード(e.Index)(11)
                    Case "アイテム"
                        myBrush = New SolidBrush(Color.Orange)
                    Case Else
                        myBrush = New SolidBrush(Color.Black)
                End Select
        End Select
        e.DrawBackground()
        e.Graphics.DrawString _
            (lstCardName.Items(e.Index).ToString, e.Font, myBrush, _
            e.Bounds, StringFormat.GenericDefault)
        myBrush.Dispose()
    End Sub

#End Region

#Region "▼デック操作"

    ''' <summary>
    ''' Writes one deck name per line followed by the summoner as the final line, even when it is
    ''' empty.
    ''' </summary>
    Private Sub btnSaveDeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDeck.Click, デックを保存SToolStripMenuItem.Click
        SaveFileDialog1.FileName = "deck.dec"
        SaveFileDialog1.Filter = "デックリストファイル|*.dec|すべてのファイル|*.*"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' Sized Count + 1. When the loop ends, j equals Count, so the summoner lands in the extra
        ' slot; for example, 3 cards fill line(0..2) and the summoner goes in line(3).
        Dim line(lstDeck.Items.Count()) As String
        Dim j As Integer
        For j = 0 To lstDeck.Items.Count() - 1
            line(j) = lstDeck.Items.Item(j)
        Next
        line(j) = txt召喚術師.Text
        System.IO.File.WriteAllLines(SaveFileDialog1.FileName, line, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Me.Text = Tag.ToString & " - " & System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
        lstCardName.Focus()
        btnSaveDeck.Focus()
        ToolStripStatusLabel1.Text = "デックをセーブしました。"
    End Sub

    Private Sub btnOpenDeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDeck.Click, デックを開くOToolStripMenuItem.Click
        OpenFileDialog1.FileName = "deck.dec"
        OpenFileDialog1.Filter = "デックリストファイル|*.dec|すべてのファイル|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' Each line but the last is looked up by card name. Lines that match no catalogue row are
        ' skipped, and the deck is cleared only after the file has been read. The last line holds
        ' the summoner, as Save writes it.
        Dim line() As String = System.IO.File.ReadAllLines(OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
        ClrDeck()
        ' Stops at Length - 2, so the final line is never looked up as a card. A 4-line file gives
        ' 3 deck candidates plus the summoner line.
        For j = 0 To line.Length() - 2
            For i = 0 To カード.Length() - 1
                If カード(i)(0) = line(j) Then
                    Select Case カード(i)(11)
                        Case "召喚術師"
                            txt召喚術師.Text = line(j)
                        Case Else
                            lstDeck.Items.Add(line(j))
                    End Select
                    Exit For
                End If
            Next
        Next
        ' The final line overrides any summoner matched inside the loop. An empty file leaves the
        ' box as ClrDeck left it.
        If line.Length() > 0 Then
            txt召喚術師.Text = line(line.Length() - 1)
        End If
        txtデック枚数.Text = lstDeck.Items.Count()
        ' SortDeck reorders the loaded names the same way as names added by hand.
        SortDeck()
        Me.Text = Tag.ToString & " - " & System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
        TabControl1.SelectedTab = TabPage2
        lstCardName.Focus()
        btnOpenDeck.Focus()
        ToolStripStatusLabel1.Text = "デックをオープンしました。"
    End Sub

    ''' <summary>
    ''' After the dialog returns OK, every array is cut to a single empty slot and the catalogue is
    ''' read again from the folder in My.Settings. The first merge loop starts at m = 0, so the old
    ''' row 0 is overwritten rather than kept.
    ''' </summary>
    Private Sub オプションOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプションOToolStripMenuItem.Click
        If dlgオプション.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ReDim カード(0)
            ReDim ユニット(0)
            ReDim 地形(0)
            ReDim 消耗品(0)
            ReDim 装備品(0)
            ReDim 戦闘スペル(0)
            ReDim 儀式スペル(0)
            ReDim 召喚術師(0)
            csvFileFullPath = My.Settings.csvFilePath & "\ユニット.csv"

            ' Mono repaints the list on every Add, and DrawItem would read rows of カード not yet
            ' loaded, so redrawing waits until the catalogue is rebuilt.
            lstCardName.BeginUpdate()
            lstCardName.Items.Clear()
            cboFindTarget.Items.Clear()
            MakeCardList()
            lstCardName.EndUpdate()
            ' Sorting against the new catalogue drops deck names it no longer contains.
            SortDeck()
        End If
    End Sub

    Private Sub btnAddDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnDelDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnClrDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrDeck.Leave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnSaveDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDeck.Leave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub btnOpenDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDeck.Leave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub lstDeck_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDeck.Leave
        ' Clearing the selection on leave means a later right double-click deletes nothing until
        ' an entry is selected again.
        lstDeck.SelectedIndex = -1
    End Sub

    ' マウスの左ボタンが押されたときの処理
    Private Sub lstCardName_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' マウスの左ボタンが押された位置を保持
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only a left press arms dragging; other buttons leave any stored point unchanged.
            mouseDownPoint = New Point(e.X, e.Y)
        End If
    End Sub

    ' マウスの左ボタンが離されたときの処理
    Private Sub lstCardName_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' マウスの左ボタンが押された位置のデータをクリア
        mouseDownPoint = Point.Empty
    End Sub

    ' マウスの移動時の処理
    Private Sub lstCardName_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' マウスの左ボタンが押されていない場合は処理終了
        If mouseDownPoint.IsEmpty Then Return

        ' ドラッグを判定する四角形の作成
        Dim dragBox = New Rectangle( _
            CInt(mouseDownPoint.X - (SystemInformation.DragSize.Width / 2)), _
            CInt(mouseDownPoint.Y - (SystemInformation.DragSize.Height / 2)), _
            SystemInformation.DragSize.Width, _
            SystemInformation.DragSize.Height)
        ' ドラッグを開始する時の処理
        If dragBox.Contains(e.X, e.Y) = False Then
            ' ドラッグされるリストボックスの取得
            Dim list = DirectCast(sender, ListBox)
            ' ドラッグする値を取得
            Dim index = list.IndexFromPoint(mouseDownPoint)
            ' 有効な値でない時は処理終了
            If index < 0 Then Return
            ' ドラッグする値の取得
            Dim value = CStr(list.Items(index))
            ' The list still holds the mouse capture from the press; under Mono the release that
            ' should drop then goes to the list instead of ending the drag.
            list.Capture = False
            ' ドラッグの開始
            list.DoDragDrop( _
                value, _
                DragDropEffects.Copy Or _
                DragDropEffects.Move Or _
                DragDropEffects.Link Or _
                DragDropEffects.Scroll)
            

            ' マウスの左ボタンが押された位置データのクリア
            mouseDownPoint = Point.Empty
        End If
    End Sub

    ' ドラッグを開始する許可を得る時の処理
    Private Sub lstCardName_QueryContinueDrag(ByVal sender As Object, _
        ByVal e As QueryContinueDragEventArgs) Handles lstCardName.QueryContinueDrag
        
        ' Bit value 2 of KeyState is the right mouse button, so pressing it during a drag cancels
        ' the drop.
        If (e.KeyState And 2) = 2 Then
            e.Action = DragAction.Cancel
        End If
    End Sub


    ' ドラッグする値がドロップされる時の処理
    Private Sub lstDeck_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles lstDeck.DragOver
        ' Accepts string data that does not start with "■", which excludes the section header
        ' rows, and shows the Move effect only when the source allows it. The list's drag source
        ' offers Copy, Move, Link and Scroll.
        If e.Data.GetDataPresent(GetType(String)) Then
            Dim value = CStr(e.Data.GetData(GetType(String)))

            If value.StartsWith("■") = False Then
                If (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
                    e.Effect = DragDropEffects.Move
                Else
                    e.Effect = DragDropEffects.None
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ' ドラッグする値がドロッブされた時の処理
    Private Sub lstDeck_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles lstDeck.DragDrop
        ' Adds the dropped name without checking its kind column, so a row tagged 召喚術師 joins the
        ' deck list here rather than the summoner box as it does with AddDeck.
        If e.Data.GetDataPresent(GetType(String)) Then
            Dim value = CStr(e.Data.GetData(GetType(String)))
            If value.StartsWith("■") = False Then
                lstDeck.Items.Add(value)
                lstDeck.SelectedIndex = lstDeck.Items.Count() - 1
                txtデック枚数.Text = lstDeck.Items.Count()
                ' SortDeck finds the dropped name in カード by text, so the deck ends up in the same
                ' order as after a double-click add.
                SortDeck()
                ToolStripStatusLabel1.Text = "《" & value & "》をデックに追加しました。　デック枚数：" + txtデック枚数.Text
            End If
        Else
            Exit Sub
        End If
    End Sub

#End Region

End Class
