<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lstCardName = New System.Windows.Forms.ListBox()
        Me.txtカード名 = New System.Windows.Forms.TextBox()
        Me.txt種族 = New System.Windows.Forms.TextBox()
        Me.txtブロック = New System.Windows.Forms.TextBox()
        Me.txt出現頻度 = New System.Windows.Forms.TextBox()
        Me.txtレベル = New System.Windows.Forms.TextBox()
        Me.txt属性 = New System.Windows.Forms.TextBox()
        Me.txt攻撃力 = New System.Windows.Forms.TextBox()
        Me.txt防御力 = New System.Windows.Forms.TextBox()
        Me.txt進軍タイプ = New System.Windows.Forms.TextBox()
        Me.txt種類 = New System.Windows.Forms.TextBox()
        Me.txt常備能力 = New System.Windows.Forms.TextBox()
        Me.txt特殊能力 = New System.Windows.Forms.TextBox()
        Me.txtフレーバーテキスト = New System.Windows.Forms.TextBox()
        Me.txtイラストレーター = New System.Windows.Forms.TextBox()
        Me.txtソート = New System.Windows.Forms.TextBox()
        Me.txtレギュレーション = New System.Windows.Forms.TextBox()
        Me.txtカードセット = New System.Windows.Forms.TextBox()
        Me.txt重複 = New System.Windows.Forms.TextBox()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デックを開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デックを保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.検索FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtステージ = New System.Windows.Forms.TextBox()
        Me.txt英雄点 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtデック枚数 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt召喚術師 = New System.Windows.Forms.TextBox()
        Me.btnClrDeck = New System.Windows.Forms.Button()
        Me.btnOpenDeck = New System.Windows.Forms.Button()
        Me.btnSaveDeck = New System.Windows.Forms.Button()
        Me.lstDeck = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboFindTarget = New System.Windows.Forms.ComboBox()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.btnBackward = New System.Windows.Forms.Button()
        Me.btnForward = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk完全一致 = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lstCardName
        '
        Me.lstCardName.AllowDrop = True
        Me.lstCardName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstCardName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstCardName.FormattingEnabled = True
        Me.lstCardName.ItemHeight = 18
        Me.lstCardName.Location = New System.Drawing.Point(12, 27)
        Me.lstCardName.Name = "lstCardName"
        Me.lstCardName.ScrollAlwaysVisible = True
        Me.lstCardName.Size = New System.Drawing.Size(210, 544)
        Me.lstCardName.TabIndex = 1
        '
        'txtカード名
        '
        Me.txtカード名.BackColor = System.Drawing.Color.White
        Me.txtカード名.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカード名.Location = New System.Drawing.Point(6, 6)
        Me.txtカード名.Name = "txtカード名"
        Me.txtカード名.ReadOnly = True
        Me.txtカード名.Size = New System.Drawing.Size(180, 23)
        Me.txtカード名.TabIndex = 0
        Me.txtカード名.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtカード名, "カード名")
        '
        'txt種族
        '
        Me.txt種族.BackColor = System.Drawing.Color.White
        Me.txt種族.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt種族.Location = New System.Drawing.Point(6, 35)
        Me.txt種族.Name = "txt種族"
        Me.txt種族.ReadOnly = True
        Me.txt種族.Size = New System.Drawing.Size(180, 23)
        Me.txt種族.TabIndex = 1
        Me.txt種族.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt種族, "種族")
        '
        'txtブロック
        '
        Me.txtブロック.BackColor = System.Drawing.Color.White
        Me.txtブロック.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtブロック.Location = New System.Drawing.Point(6, 151)
        Me.txtブロック.Name = "txtブロック"
        Me.txtブロック.ReadOnly = True
        Me.txtブロック.Size = New System.Drawing.Size(180, 23)
        Me.txtブロック.TabIndex = 9
        Me.txtブロック.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtブロック, "ブロック")
        Me.txtブロック.Visible = False
        '
        'txt出現頻度
        '
        Me.txt出現頻度.BackColor = System.Drawing.Color.White
        Me.txt出現頻度.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt出現頻度.Location = New System.Drawing.Point(6, 180)
        Me.txt出現頻度.Name = "txt出現頻度"
        Me.txt出現頻度.ReadOnly = True
        Me.txt出現頻度.Size = New System.Drawing.Size(50, 23)
        Me.txt出現頻度.TabIndex = 10
        Me.txt出現頻度.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt出現頻度, "出現頻度")
        '
        'txtレベル
        '
        Me.txtレベル.BackColor = System.Drawing.Color.White
        Me.txtレベル.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレベル.Location = New System.Drawing.Point(6, 64)
        Me.txtレベル.Name = "txtレベル"
        Me.txtレベル.ReadOnly = True
        Me.txtレベル.Size = New System.Drawing.Size(23, 23)
        Me.txtレベル.TabIndex = 2
        Me.txtレベル.TabStop = False
        Me.txtレベル.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtレベル, "レベル")
        '
        'txt属性
        '
        Me.txt属性.BackColor = System.Drawing.Color.White
        Me.txt属性.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt属性.Location = New System.Drawing.Point(35, 64)
        Me.txt属性.Name = "txt属性"
        Me.txt属性.ReadOnly = True
        Me.txt属性.Size = New System.Drawing.Size(60, 23)
        Me.txt属性.TabIndex = 3
        Me.txt属性.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt属性, "属性")
        '
        'txt攻撃力
        '
        Me.txt攻撃力.BackColor = System.Drawing.Color.White
        Me.txt攻撃力.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt攻撃力.Location = New System.Drawing.Point(130, 64)
        Me.txt攻撃力.Name = "txt攻撃力"
        Me.txt攻撃力.ReadOnly = True
        Me.txt攻撃力.Size = New System.Drawing.Size(23, 23)
        Me.txt攻撃力.TabIndex = 4
        Me.txt攻撃力.TabStop = False
        Me.txt攻撃力.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt攻撃力, "攻撃力")
        '
        'txt防御力
        '
        Me.txt防御力.BackColor = System.Drawing.Color.White
        Me.txt防御力.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt防御力.Location = New System.Drawing.Point(163, 64)
        Me.txt防御力.Name = "txt防御力"
        Me.txt防御力.ReadOnly = True
        Me.txt防御力.Size = New System.Drawing.Size(23, 23)
        Me.txt防御力.TabIndex = 6
        Me.txt防御力.TabStop = False
        Me.txt防御力.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt防御力, "防御力")
        '
        'txt進軍タイプ
        '
        Me.txt進軍タイプ.BackColor = System.Drawing.Color.White
        Me.txt進軍タイプ.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt進軍タイプ.Location = New System.Drawing.Point(6, 93)
        Me.txt進軍タイプ.Name = "txt進軍タイプ"
        Me.txt進軍タイプ.ReadOnly = True
        Me.txt進軍タイプ.Size = New System.Drawing.Size(180, 23)
        Me.txt進軍タイプ.TabIndex = 7
        Me.txt進軍タイプ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt進軍タイプ, "進軍タイプ")
        '
        'txt種類
        '
        Me.txt種類.BackColor = System.Drawing.Color.White
        Me.txt種類.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt種類.Location = New System.Drawing.Point(6, 122)
        Me.txt種類.Name = "txt種類"
        Me.txt種類.ReadOnly = True
        Me.txt種類.Size = New System.Drawing.Size(180, 23)
        Me.txt種類.TabIndex = 8
        Me.txt種類.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt種類, "種類")
        '
        'txt常備能力
        '
        Me.txt常備能力.BackColor = System.Drawing.Color.White
        Me.txt常備能力.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt常備能力.Location = New System.Drawing.Point(192, 6)
        Me.txt常備能力.Multiline = True
        Me.txt常備能力.Name = "txt常備能力"
        Me.txt常備能力.ReadOnly = True
        Me.txt常備能力.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt常備能力.Size = New System.Drawing.Size(347, 110)
        Me.txt常備能力.TabIndex = 17
        Me.txt常備能力.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt常備能力, "常備能力欄")
        '
        'txt特殊能力
        '
        Me.txt特殊能力.BackColor = System.Drawing.Color.White
        Me.txt特殊能力.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt特殊能力.Location = New System.Drawing.Point(192, 122)
        Me.txt特殊能力.Multiline = True
        Me.txt特殊能力.Name = "txt特殊能力"
        Me.txt特殊能力.ReadOnly = True
        Me.txt特殊能力.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt特殊能力.Size = New System.Drawing.Size(347, 197)
        Me.txt特殊能力.TabIndex = 18
        Me.txt特殊能力.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt特殊能力, "特殊能力欄")
        '
        'txtフレーバーテキスト
        '
        Me.txtフレーバーテキスト.BackColor = System.Drawing.Color.White
        Me.txtフレーバーテキスト.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtフレーバーテキスト.Location = New System.Drawing.Point(6, 209)
        Me.txtフレーバーテキスト.Name = "txtフレーバーテキスト"
        Me.txtフレーバーテキスト.ReadOnly = True
        Me.txtフレーバーテキスト.Size = New System.Drawing.Size(180, 23)
        Me.txtフレーバーテキスト.TabIndex = 12
        Me.txtフレーバーテキスト.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtフレーバーテキスト, "フレーバーテキスト")
        '
        'txtイラストレーター
        '
        Me.txtイラストレーター.BackColor = System.Drawing.Color.White
        Me.txtイラストレーター.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtイラストレーター.Location = New System.Drawing.Point(6, 238)
        Me.txtイラストレーター.Name = "txtイラストレーター"
        Me.txtイラストレーター.ReadOnly = True
        Me.txtイラストレーター.Size = New System.Drawing.Size(180, 23)
        Me.txtイラストレーター.TabIndex = 13
        Me.txtイラストレーター.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtイラストレーター, "イラストレーター")
        '
        'txtソート
        '
        Me.txtソート.BackColor = System.Drawing.Color.White
        Me.txtソート.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtソート.Location = New System.Drawing.Point(6, 296)
        Me.txtソート.Name = "txtソート"
        Me.txtソート.ReadOnly = True
        Me.txtソート.Size = New System.Drawing.Size(180, 23)
        Me.txtソート.TabIndex = 16
        Me.txtソート.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtソート, "ソート")
        '
        'txtレギュレーション
        '
        Me.txtレギュレーション.BackColor = System.Drawing.Color.White
        Me.txtレギュレーション.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレギュレーション.Location = New System.Drawing.Point(134, 180)
        Me.txtレギュレーション.Name = "txtレギュレーション"
        Me.txtレギュレーション.ReadOnly = True
        Me.txtレギュレーション.Size = New System.Drawing.Size(23, 23)
        Me.txtレギュレーション.TabIndex = 11
        Me.txtレギュレーション.TabStop = False
        Me.txtレギュレーション.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtレギュレーション, "レギュレーション")
        '
        'txtカードセット
        '
        Me.txtカードセット.BackColor = System.Drawing.Color.White
        Me.txtカードセット.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカードセット.Location = New System.Drawing.Point(6, 267)
        Me.txtカードセット.Name = "txtカードセット"
        Me.txtカードセット.ReadOnly = True
        Me.txtカードセット.Size = New System.Drawing.Size(180, 23)
        Me.txtカードセット.TabIndex = 14
        Me.txtカードセット.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtカードセット, "カードセット")
        '
        'txt重複
        '
        Me.txt重複.BackColor = System.Drawing.Color.White
        Me.txt重複.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt重複.Location = New System.Drawing.Point(6, 325)
        Me.txt重複.Name = "txt重複"
        Me.txt重複.ReadOnly = True
        Me.txt重複.Size = New System.Drawing.Size(533, 23)
        Me.txt重複.TabIndex = 19
        Me.txt重複.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt重複, "重複")
        '
        'txt備考
        '
        Me.txt備考.BackColor = System.Drawing.Color.White
        Me.txt備考.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt備考.Location = New System.Drawing.Point(6, 354)
        Me.txt備考.Multiline = True
        Me.txt備考.Name = "txt備考"
        Me.txt備考.ReadOnly = True
        Me.txt備考.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt備考.Size = New System.Drawing.Size(533, 124)
        Me.txt備考.TabIndex = 20
        Me.txt備考.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txt備考, "備考")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(151, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "/"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(794, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デックを開くOToolStripMenuItem, Me.デックを保存SToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'デックを開くOToolStripMenuItem
        '
        Me.デックを開くOToolStripMenuItem.Name = "デックを開くOToolStripMenuItem"
        Me.デックを開くOToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.デックを開くOToolStripMenuItem.Text = "デックを開く(&O)..."
        '
        'デックを保存SToolStripMenuItem
        '
        Me.デックを保存SToolStripMenuItem.Name = "デックを保存SToolStripMenuItem"
        Me.デックを保存SToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.デックを保存SToolStripMenuItem.Text = "デックを保存(&S)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(179, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.検索FToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        Me.編集EToolStripMenuItem.Visible = False
        '
        '検索FToolStripMenuItem
        '
        Me.検索FToolStripMenuItem.Name = "検索FToolStripMenuItem"
        Me.検索FToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.検索FToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.検索FToolStripMenuItem.Text = "検索(&F)..."
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションOToolStripMenuItem})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.オプションOToolStripMenuItem.Text = "オプション(&O)..."
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報AToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)..."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(228, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(553, 514)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtステージ)
        Me.TabPage1.Controls.Add(Me.txt英雄点)
        Me.TabPage1.Controls.Add(Me.txt種類)
        Me.TabPage1.Controls.Add(Me.txtカード名)
        Me.TabPage1.Controls.Add(Me.txt備考)
        Me.TabPage1.Controls.Add(Me.txt種族)
        Me.TabPage1.Controls.Add(Me.txt重複)
        Me.TabPage1.Controls.Add(Me.txtブロック)
        Me.TabPage1.Controls.Add(Me.txt出現頻度)
        Me.TabPage1.Controls.Add(Me.txtカードセット)
        Me.TabPage1.Controls.Add(Me.txtレベル)
        Me.TabPage1.Controls.Add(Me.txtレギュレーション)
        Me.TabPage1.Controls.Add(Me.txt属性)
        Me.TabPage1.Controls.Add(Me.txtソート)
        Me.TabPage1.Controls.Add(Me.txt攻撃力)
        Me.TabPage1.Controls.Add(Me.txtイラストレーター)
        Me.TabPage1.Controls.Add(Me.txt防御力)
        Me.TabPage1.Controls.Add(Me.txtフレーバーテキスト)
        Me.TabPage1.Controls.Add(Me.txt進軍タイプ)
        Me.TabPage1.Controls.Add(Me.txt特殊能力)
        Me.TabPage1.Controls.Add(Me.txt常備能力)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(545, 484)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "カード能力"
        '
        'txtステージ
        '
        Me.txtステージ.BackColor = System.Drawing.Color.White
        Me.txtステージ.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtステージ.Location = New System.Drawing.Point(163, 180)
        Me.txtステージ.Name = "txtステージ"
        Me.txtステージ.ReadOnly = True
        Me.txtステージ.Size = New System.Drawing.Size(23, 23)
        Me.txtステージ.TabIndex = 22
        Me.txtステージ.TabStop = False
        Me.txtステージ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtステージ, "ステージ")
        '
        'txt英雄点
        '
        Me.txt英雄点.BackColor = System.Drawing.Color.White
        Me.txt英雄点.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt英雄点.Location = New System.Drawing.Point(101, 64)
        Me.txt英雄点.Name = "txt英雄点"
        Me.txt英雄点.ReadOnly = True
        Me.txt英雄点.Size = New System.Drawing.Size(23, 23)
        Me.txt英雄点.TabIndex = 21
        Me.txt英雄点.TabStop = False
        Me.txt英雄点.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt英雄点, "英雄")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtデック枚数)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txt召喚術師)
        Me.TabPage2.Controls.Add(Me.btnClrDeck)
        Me.TabPage2.Controls.Add(Me.btnOpenDeck)
        Me.TabPage2.Controls.Add(Me.btnSaveDeck)
        Me.TabPage2.Controls.Add(Me.lstDeck)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(545, 484)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "デック管理"
        '
        'txtデック枚数
        '
        Me.txtデック枚数.BackColor = System.Drawing.Color.White
        Me.txtデック枚数.Location = New System.Drawing.Point(516, 6)
        Me.txtデック枚数.Name = "txtデック枚数"
        Me.txtデック枚数.ReadOnly = True
        Me.txtデック枚数.Size = New System.Drawing.Size(23, 23)
        Me.txtデック枚数.TabIndex = 9
        Me.txtデック枚数.TabStop = False
        Me.txtデック枚数.Text = "0"
        Me.txtデック枚数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(429, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "デック枚数："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "召喚術師："
        Me.Label3.Visible = False
        '
        'txt召喚術師
        '
        Me.txt召喚術師.BackColor = System.Drawing.Color.White
        Me.txt召喚術師.Location = New System.Drawing.Point(167, 6)
        Me.txt召喚術師.Name = "txt召喚術師"
        Me.txt召喚術師.ReadOnly = True
        Me.txt召喚術師.Size = New System.Drawing.Size(170, 23)
        Me.txt召喚術師.TabIndex = 7
        Me.txt召喚術師.TabStop = False
        Me.txt召喚術師.Visible = False
        '
        'btnClrDeck
        '
        Me.btnClrDeck.Location = New System.Drawing.Point(6, 34)
        Me.btnClrDeck.Name = "btnClrDeck"
        Me.btnClrDeck.Size = New System.Drawing.Size(123, 32)
        Me.btnClrDeck.TabIndex = 3
        Me.btnClrDeck.Text = "クリア"
        Me.btnClrDeck.UseVisualStyleBackColor = True
        '
        'btnOpenDeck
        '
        Me.btnOpenDeck.Location = New System.Drawing.Point(6, 438)
        Me.btnOpenDeck.Name = "btnOpenDeck"
        Me.btnOpenDeck.Size = New System.Drawing.Size(123, 32)
        Me.btnOpenDeck.TabIndex = 5
        Me.btnOpenDeck.Text = "開く"
        Me.btnOpenDeck.UseVisualStyleBackColor = True
        '
        'btnSaveDeck
        '
        Me.btnSaveDeck.Location = New System.Drawing.Point(6, 400)
        Me.btnSaveDeck.Name = "btnSaveDeck"
        Me.btnSaveDeck.Size = New System.Drawing.Size(123, 32)
        Me.btnSaveDeck.TabIndex = 4
        Me.btnSaveDeck.Text = "保存"
        Me.btnSaveDeck.UseVisualStyleBackColor = True
        '
        'lstDeck
        '
        Me.lstDeck.AllowDrop = True
        Me.lstDeck.ColumnWidth = 200
        Me.lstDeck.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstDeck.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstDeck.FormattingEnabled = True
        Me.lstDeck.ItemHeight = 16
        Me.lstDeck.Location = New System.Drawing.Point(135, 35)
        Me.lstDeck.MultiColumn = True
        Me.lstDeck.Name = "lstDeck"
        Me.lstDeck.ScrollAlwaysVisible = True
        Me.lstDeck.Size = New System.Drawing.Size(404, 436)
        Me.lstDeck.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(228, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "簡易カード検索機能："
        '
        'cboFindTarget
        '
        Me.cboFindTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFindTarget.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboFindTarget.FormattingEnabled = True
        Me.cboFindTarget.Location = New System.Drawing.Point(382, 27)
        Me.cboFindTarget.Name = "cboFindTarget"
        Me.cboFindTarget.Size = New System.Drawing.Size(132, 24)
        Me.cboFindTarget.TabIndex = 3
        '
        'txtFind
        '
        Me.txtFind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFind.Location = New System.Drawing.Point(520, 27)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(180, 23)
        Me.txtFind.TabIndex = 4
        '
        'btnBackward
        '
        Me.btnBackward.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBackward.Location = New System.Drawing.Point(727, 26)
        Me.btnBackward.Name = "btnBackward"
        Me.btnBackward.Size = New System.Drawing.Size(24, 24)
        Me.btnBackward.TabIndex = 5
        Me.btnBackward.Text = "前へ"
        Me.btnBackward.UseVisualStyleBackColor = True
        '
        'btnForward
        '
        Me.btnForward.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnForward.Location = New System.Drawing.Point(757, 26)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(24, 24)
        Me.btnForward.TabIndex = 6
        Me.btnForward.Text = "次へ"
        Me.btnForward.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 591)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(794, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'chk完全一致
        '
        Me.chk完全一致.AutoSize = True
        Me.chk完全一致.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk完全一致.Location = New System.Drawing.Point(706, 32)
        Me.chk完全一致.Name = "chk完全一致"
        Me.chk完全一致.Size = New System.Drawing.Size(15, 14)
        Me.chk完全一致.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.chk完全一致, "完全一致")
        Me.chk完全一致.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 613)
        Me.Controls.Add(Me.chk完全一致)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnForward)
        Me.Controls.Add(Me.btnBackward)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.cboFindTarget)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lstCardName)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "Monster Collection Deck Builder"
        Me.Text = "Monster Collection Deck Builder"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lstCardName As System.Windows.Forms.ListBox
    Friend WithEvents txtカード名 As System.Windows.Forms.TextBox
    Friend WithEvents txt種族 As System.Windows.Forms.TextBox
    Friend WithEvents txtブロック As System.Windows.Forms.TextBox
    Friend WithEvents txt出現頻度 As System.Windows.Forms.TextBox
    Friend WithEvents txtレベル As System.Windows.Forms.TextBox
    Friend WithEvents txt属性 As System.Windows.Forms.TextBox
    Friend WithEvents txt攻撃力 As System.Windows.Forms.TextBox
    Friend WithEvents txt防御力 As System.Windows.Forms.TextBox
    Friend WithEvents txt進軍タイプ As System.Windows.Forms.TextBox
    Friend WithEvents txt種類 As System.Windows.Forms.TextBox
    Friend WithEvents txt常備能力 As System.Windows.Forms.TextBox
    Friend WithEvents txt特殊能力 As System.Windows.Forms.TextBox
    Friend WithEvents txtフレーバーテキスト As System.Windows.Forms.TextBox
    Friend WithEvents txtイラストレーター As System.Windows.Forms.TextBox
    Friend WithEvents txtソート As System.Windows.Forms.TextBox
    Friend WithEvents txtレギュレーション As System.Windows.Forms.TextBox
    Friend WithEvents txtカードセット As System.Windows.Forms.TextBox
    Friend WithEvents txt重複 As System.Windows.Forms.TextBox
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFindTarget As System.Windows.Forms.ComboBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnBackward As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents lstDeck As System.Windows.Forms.ListBox
    Friend WithEvents btnOpenDeck As System.Windows.Forms.Button
    Friend WithEvents btnSaveDeck As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt召喚術師 As System.Windows.Forms.TextBox
    Friend WithEvents btnClrDeck As System.Windows.Forms.Button
    Friend WithEvents txtデック枚数 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 検索FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デックを開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デックを保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chk完全一致 As System.Windows.Forms.CheckBox
    Friend WithEvents txt英雄点 As System.Windows.Forms.TextBox
    Friend WithEvents txtステージ As System.Windows.Forms.TextBox

End Class
