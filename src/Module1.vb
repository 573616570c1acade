''' <summary>
''' Six enums give names to the columns of spreadsheet sheets, and casting a member to Integer gives
''' its position. Each enum starts at 0, colカード explicitly and the rest by default. Each later
''' member is one more than the one before it. colユニット, col地形, col戦闘スペル, col消耗品 and col装備品 list the
''' same 26 members in the same order, so a name has the same value in all five: カード名 is 3 and 種類 is
''' 25. colカード uses its own 22-member order, where カード名 is 0 and ソート is 16. Inserting or reordering
''' a member shifts every later value, so code reading sheets through these enums would read
''' different columns.
''' </summary>
Module Module1
    '<cardDB>シートの列をenumで定義
    Public Enum colカード
        カード名 = 0
        種族
        ブロック
        出現頻度
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        種類
        常備能力
        特殊能力
        フレーバーテキスト
        イラストレーター
        ソート
        レギュレーション
        ステージ
        カードセット
        重複
        備考
    End Enum

    '<ユニットカード>シートの列をenumで定義
    Public Enum colユニット
        レギュレーション
        ソート
        入手方法
        カード名
        種族
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        枚数制限
        コスト
        常備能力
        特殊能力
        ブロック
        出現頻度
        イラストレーター
        フレーバーテキスト
        カードセット
        再録
        ステージ
        最新
        備考
        種類
    End Enum

    '<地形カード>シートの列をenumで定義
    Public Enum col地形
        レギュレーション
        ソート
        入手方法
        カード名
        種族
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        枚数制限
        コスト
        常備能力
        特殊能力
        ブロック
        出現頻度
        イラストレーター
        フレーバーテキスト
        カードセット
        再録
        ステージ
        最新
        備考
        種類
    End Enum

    '<戦闘スペル>シートの列をenumで定義
    Public Enum col戦闘スペル
        レギュレーション
        ソート
        入手方法
        カード名
        種族
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        枚数制限
        コスト
        常備能力
        特殊能力
        ブロック
        出現頻度
        イラストレーター
        フレーバーテキスト
        カードセット
        再録
        ステージ
        最新
        備考
        種類
    End Enum

    '<消耗品>シートの列をenumで定義
    Public Enum col消耗品
        レギュレーション
        ソート
        入手方法
        カード名
        種族
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        枚数制限
        コスト
        常備能力
        特殊能力
        ブロック
        出現頻度
        イラストレーター
        フレーバーテキスト
        カードセット
        再録
        ステージ
        最新
        備考
        種類
    End Enum

    '<装備品>シートの列をenumで定義
    Public Enum col装備品
        レギュレーション
        ソート
        入手方法
        カード名
        種族
        レベル
        即時召喚
        属性
        英雄点
        攻撃力
        防御力
        進軍タイプ
        枚数制限
        コスト
        常備能力
        特殊能力
        ブロック
        出現頻度
        イラストレーター
        フレーバーテキスト
        カードセット
        再録
        ステージ
        最新
        備考
        種類
    End Enum

End Module
