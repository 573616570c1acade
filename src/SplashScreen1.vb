Partial Public NotInheritable Class SplashScreen1

    ' プロジェクト デザイナーで設定された値を処理する場合に使用するアプリケーション情報を保持します
    '
    ' - スプラッシュ画面のテキストを設定するには、[プロジェクト]->[プロパティ]->[アプリケーション] タブ の
    '   [タイトル] テキスト ボックスの値を変更します。
    '
    ' - スプラッシュ画面のバージョン テキストを設定するには、[プロジェクト]->[プロパティ]->[アプリケーション]->[アセンブリ情報] の順に移動し、
    '   [バージョン] の値を変更します。

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ダイアログのテキストを、プロジェクトのタイトルに合わせて設定します

        ' Application.Title プロジェクト モーダル カスタム宣言を使用してタイトルを設定します。
        ' 未設定の場合、タイトルは EXE ファイルの名前を使用して設定されます。
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' The fallback drops everything from the last dot in the assembly name, so a name such
            ' as A.B would show as A.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' FileVersionInfo コードを利用して、ファイル バージョン情報を設定します。
        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' CurrentDeployment throws when the application is not network-deployed, so it is read
        ' only inside this branch.
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            Dim ad As System.Deployment.Application.ApplicationDeployment = System.Deployment.Application.ApplicationDeployment.CurrentDeployment
            Version.Text = String.Format("バージョン {0} / {1}.{2}.{3}", ad.CurrentVersion.ToString, fvi.FileMajorPart, fvi.FileMinorPart, fvi.FileBuildPart)
        Else
            Version.Text = String.Format("バージョン {0}.{1}.{2}", fvi.FileMajorPart, fvi.FileMinorPart, fvi.FileBuildPart)
        End If

        ' プロジェクト モーダル カスタム宣言を参照して著作権情報を設定します。
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
