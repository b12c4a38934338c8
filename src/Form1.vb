' Collects a server address, file paths and options from the form's controls and turns them into
' one command line for a client script. Five run handlers (RegBtn, GetBtn, SubmitBtn, Button1,
' Button6) share the same path. Each writes a Shift-JIS batch file at TempBatPath that sets
' JAVA_HOME, changes into the client folder and calls its own .cmd. It then runs that batch
' through the command interpreter and waits for it to end. The IP boxes, TempBatPath,
' JavaHomePath, DarumaClientPath, T0DB (debug) and T0CB (delete the batch) are shared by all five,
' so they must be filled before any run. The remaining handlers only copy a dialog's file or
' folder into a text box.
Imports System.IO

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        '初期化を InitializeComponent() 呼び出しの後に追加します。

    End Sub

    Private sCmdArgIP As String = " -host "      '//コマンドオプション"-host xxx.xxx.xxx.xxx"　のprefixに利用
    Private sCmdArgConf As String = " -csvcfg "  '//コマンドオプション"-csvcfg file.COnfig" のprefixに利用
    Private sCmdArgDebug As String = " -debug "  '//コマンドオプション"-debug" のprefixに利用
    Private sCmdArgOnlyBody As String = " -onlybody "
    Private sCmdArgXPath As String = " -xpath "
    Private sCmdArgEncode As String = " -encode "
    Private sCmdArgIn As String = " -in "
    Private sCmdArgOut As String = " -out "

#Region "初期処理"

    ''' <summary>
    ''' Filters use label|pattern pairs, and the first pair is the type shown when a dialog opens.
    ''' OpenConfigFileDialog1 and OpenConfigFileDialog2 are separate instances, so the get and
    ''' submit tabs each keep their own config selection.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームが読み込まれるとき、コードを追加してください。
        OpenFileDialog1.Filter = "XSDファイル(*.xsd)|*.xsd|すべてのファイル(*.*)|*.*"
        OpenConfigFileDialog1.Filter = "XMLファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"
        OpenConfigFileDialog2.Filter = "XMLファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"
        OpenReqFileDialog.Filter = "XMLファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"
        SaveFileDialog.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        SaveXMLFileDialog.Filter = "XMLファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"
        OpenSubmitFileDialog.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        SaveBatFileDialog.Filter = "BATファイル(*.bat)|*.bat|すべてのファイル(*.*)|*.*"
    End Sub

#End Region

#Region "新規登録用"

    ''' <summary>
    ''' The dialog result is not checked, so after a cancel the box still receives FileName.
    ''' OpenFileDialog1 is used only here, so that is the earlier pick or an empty string.
    ''' </summary>
    Private Sub RegFileSelectBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegFileSelectBtn.Click
        OpenFileDialog1.ShowDialog()
        RegFilePathText.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub RegBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegBtn.Click
        Dim sCmdArgs As String
        Dim sIPaddress As String
        Dim sOutputFileName As String
        Dim sInputFileName As String
        Dim myProcess As Process
        Dim SjisWriter As System.IO.StreamWriter

        '//注１）通信するサーバのIPアドレスを取得する
        sIPaddress = IP1.Text & "." & IP2.Text & "." & IP3.Text & "." & IP4.Text

        '//注２）xsdファイル名
        sInputFileName = RegFilePathText.Text

        '//注３）出力ファイル名
        sOutputFileName = RegFileResultPathText.Text

        '//注４）各オプションを、コマンドライン形式に変換する
        sCmdArgs = sCmdArgIP & sIPaddress & sCmdArgIn & """" & sInputFileName & """"
        ' When the output box is empty, no -out option reaches the script at all.
        If (sOutputFileName <> "") Then
            sCmdArgs = sCmdArgs & sCmdArgOut & """" & sOutputFileName & """"
        End If
        ' T0DB is one checkbox read by every run handler, so debug mode applies to all scripts
        ' alike.
        If (T0DB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgDebug
        End If

        '//注５）SJISのテキストファイル(.bat)に保存する
        SjisWriter = New System.IO.StreamWriter(TempBatPath.Text _
                                                , False _
                                                , System.Text.Encoding.GetEncoding("shift_jis"))
        ' StreamWriter opened with append False overwrites any earlier batch at this path.
        ' Shift-JIS is used so the batch lines are stored as Shift-JIS bytes for cmd to read. The
        ' value after "set JAVA_HOME=" is unquoted and lasts only for this batch's cmd session.
        SjisWriter.WriteLine("set JAVA_HOME=" & JavaHomePath.Text)
        ' The .cmd on the next line is named without a folder, so it is found only once the
        ' current directory is the client folder; /d lets cd change the drive as well.
        SjisWriter.WriteLine("cd /d " & DarumaClientPath.Text)
        SjisWriter.WriteLine("RegisterFeatureType.cmd " & sCmdArgs)
        ' Close flushes and releases the file before cmd opens it; without this the batch could be
        ' read empty or partly written.
        SjisWriter.Close()

        '//注６）保存したテキストファイルをバッチとして実行する
        myProcess = New Process
        ' ComSpec holds the command interpreter's path, and /c makes it run the batch and exit,
        ' which is what lets WaitForExit return. Output is not redirected and a window is created,
        ' so script output appears in its own console.
        With myProcess.StartInfo
            .WindowStyle = ProcessWindowStyle.Normal
            .ErrorDialog = True
            .FileName = Environment.GetEnvironmentVariable("ComSpec")
            .Arguments = "/c """ & TempBatPath.Text & """"
            .RedirectStandardOutput = False
            .UseShellExecute = False
            .CreateNoWindow = False
        End With
        myProcess.Start()
        ' WaitForExit runs on the UI thread, so the form does not respond until the script ends.
        ' The script's exit code is never read.
        myProcess.WaitForExit()
        myProcess.Close()

        '//注７）一時ファイル(.bat)を削除する
        If (T0CB.Checked) Then
            ' When T0CB is unchecked the batch stays at TempBatPath and can be inspected or run
            ' again by hand.
            IO.File.Delete(TempBatPath.Text)
        End If

        ' Shown whenever the process ends, whether the script succeeded or failed.
        MsgBox("RegisterFeatureType Finished")

    End Sub

#End Region

#Region "リクエストデータ取得用"

    Private Sub ConfigFileSelectBtn1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigFileSelectBtn1.Click
        OpenConfigFileDialog1.ShowDialog()
        ConfigFilePathText1.Text = OpenConfigFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Like the other selectors, the box is set even after a cancel; this dialog is used only by
    ''' this button.
    ''' </summary>
    Private Sub ReqFileSelectBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReqFileSelectBtn.Click
        OpenReqFileDialog.ShowDialog()
        ReqFilePathText.Text = OpenReqFileDialog.FileName
    End Sub

    Private Sub SaveFileSelectBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileSelectBtn.Click
        SaveFileDialog.ShowDialog()
        SaveFilePathText.Text = SaveFileDialog.FileName
    End Sub

    ''' <summary>
    ''' Argument order is -host, -csvcfg, -in, then the optional -out, -debug and -encode. The
    ''' config and input paths are always quoted and always added, even when their boxes are empty.
    ''' </summary>
    Private Sub GetBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetBtn.Click
        Dim sCmdArgs As String
        Dim sIPaddress As String
        Dim sConfigFileName As String
        Dim sInputFileName As String
        Dim sOutputFileName As String
        Dim myProcess As Process
        Dim SjisWriter As System.IO.StreamWriter

        '//注１）通信するサーバのIPアドレスを取得する
        sIPaddress = IP1.Text & "." & IP2.Text & "." & IP3.Text & "." & IP4.Text

        '//注２）スキーマCSVマッピング定義ファイル(.xml)を取得する
        sConfigFileName = ConfigFilePathText1.Text

        '//注３）MISPクエリファイル（.xml）を取得する
        sInputFileName = ReqFilePathText.Text

        '//注４）出力ファイル名
        sOutputFileName = SaveFilePathText.Text

        '//注５）各オプションを、コマンドライン形式に変換する
        sCmdArgs = sCmdArgIP & sIPaddress & sCmdArgConf & """" & sConfigFileName & """" & sCmdArgIn & """" & sInputFileName & """"
        If (sOutputFileName <> "") Then
            sCmdArgs = sCmdArgs & sCmdArgOut & """" & sOutputFileName & """"
        End If
        If (T0DB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgDebug
        End If
        'エンコード設定
        If T3Combo.SelectedItem <> "" Then
            sCmdArgs = sCmdArgs & sCmdArgEncode & T3Combo.SelectedItem
        End If

        '//注６）SJISのテキストファイルに保存する
        SjisWriter = New System.IO.StreamWriter(TempBatPath.Text _
                                                , False _
                                                , System.Text.Encoding.GetEncoding("shift_jis"))
        SjisWriter.WriteLine("set JAVA_HOME=" & JavaHomePath.Text)
        SjisWriter.WriteLine("cd /d " & DarumaClientPath.Text)
        SjisWriter.WriteLine("CsvGetFeature.cmd " & sCmdArgs)
        SjisWriter.Close()

        '//注７）保存したテキストファイルをバッチとして実行する
        myProcess = New Process
        With myProcess.StartInfo
            .WindowStyle = ProcessWindowStyle.Normal
            .ErrorDialog = True
            .FileName = Environment.GetEnvironmentVariable("ComSpec")
            .Arguments = "/c """ & TempBatPath.Text & """"
            .RedirectStandardOutput = False
            .UseShellExecute = False
            .CreateNoWindow = False
        End With
        myProcess.Start()
        myProcess.WaitForExit()
        myProcess.Close()

        '//注８）一時ファイル(.bat)を削除する
        If (T0CB.Checked) Then
            IO.File.Delete(TempBatPath.Text)
        End If

        MsgBox("CsvGetFeature Finished")
    End Sub

#End Region

#Region "データ送信用"

    ''' <summary>
    ''' Fills the submit tab's own config path, independent of ConfigFilePathText1 on the get tab.
    ''' </summary>
    Private Sub ConfigFileSelectBtn2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigFileSelectBtn2.Click
        OpenConfigFileDialog2.ShowDialog()
        ConfigFilePathText2.Text = OpenConfigFileDialog2.FileName
    End Sub

    Private Sub SubmitFileSelectBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitFileSelectBtn.Click
        OpenSubmitFileDialog.ShowDialog()
        SubmitFilePathText.Text = OpenSubmitFileDialog.FileName
    End Sub

    ''' <summary>
    ''' Same order as GetBtn, plus the flags -onlybody (T4OB) and -xpath (T4XP) after -debug. It
    ''' uses T4Combo rather than T3Combo, so each tab keeps its own encoding.
    ''' </summary>
    Private Sub SubmitBtn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitBtn.Click
        Dim sCmdArgs As String
        Dim sIPaddress As String
        Dim sConfigFileName As String
        Dim sInputFileName As String
        Dim sOutputFileName As String
        Dim myProcess As Process
        Dim SjisWriter As System.IO.StreamWriter

        '//注１）通信するサーバのIPアドレスを取得する
        sIPaddress = IP1.Text & "." & IP2.Text & "." & IP3.Text & "." & IP4.Text

        '//注２）スキーマCSVマッピング定義ファイル(.xml)を取得する
        sConfigFileName = ConfigFilePathText2.Text

        '//注３）CSVファイルを取得する
        sInputFileName = SubmitFilePathText.Text

        '//注４）出力ファイル名
        sOutputFileName = SubmitResultFilePathText.Text

        '//注５）各オプションを、コマンドライン形式に変換する
        sCmdArgs = sCmdArgIP & sIPaddress & sCmdArgConf & """" & sConfigFileName & """" & sCmdArgIn & """" & sInputFileName & """"
        If (sOutputFileName <> "") Then
            sCmdArgs = sCmdArgs & sCmdArgOut & """" & sOutputFileName & """"
        End If
        If (T0DB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgDebug
        End If
        If (T4OB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgOnlyBody
        End If
        If (T4XP.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgXPath
        End If
        ' Same Nothing-or-empty check as on the get tab; only a non-empty selection adds -encode.
        If T4Combo.SelectedItem <> "" Then
            sCmdArgs = sCmdArgs & sCmdArgEncode & T4Combo.SelectedItem
        End If

        '//注６）SJISのテキストファイルに保存する
        SjisWriter = New System.IO.StreamWriter(TempBatPath.Text _
                                                , False _
                                                , System.Text.Encoding.GetEncoding("shift_jis"))
        SjisWriter.WriteLine("set JAVA_HOME=" & JavaHomePath.Text)
        SjisWriter.WriteLine("cd /d " & DarumaClientPath.Text)
        SjisWriter.WriteLine("CsvInsert.cmd " & sCmdArgs)
        SjisWriter.Close()

        '//注７）保存したテキストファイルをバッチとして実行する
        myProcess = New Process
        With myProcess.StartInfo
            .WindowStyle = ProcessWindowStyle.Normal
            .ErrorDialog = True
            .FileName = Environment.GetEnvironmentVariable("ComSpec")
            .Arguments = "/c """ & TempBatPath.Text & """"
            .RedirectStandardOutput = False
            .UseShellExecute = False
            .CreateNoWindow = False
        End With
        myProcess.Start()
        myProcess.WaitForExit()
        myProcess.Close()

        '//注８）一時ファイル(.bat)を削除する
        If (T0CB.Checked) Then
            IO.File.Delete(TempBatPath.Text)
        End If

        MsgBox("CsvInsert Finished")
    End Sub

#End Region

    ''' <summary>
    ''' Takes no input file: only -host plus the optional -out and -debug go to
    ''' ShowFeatureTypes.cmd.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sCmdArgs As String
        Dim sIPaddress As String
        Dim sOutputFileName As String
        Dim myProcess As Process
        Dim SjisWriter As System.IO.StreamWriter

        '//注１）通信するサーバのIPアドレスを取得する
        sIPaddress = IP1.Text & "." & IP2.Text & "." & IP3.Text & "." & IP4.Text

        '//注２）出力ファイル名
        sOutputFileName = FeatureListPathText.Text

        '//注３）各オプションを、コマンドライン形式に変換する
        sCmdArgs = sCmdArgIP & sIPaddress
        ' FeatureListPathText is filled by Button3 through the shared SaveXMLFileDialog.
        If (sOutputFileName <> "") Then
            sCmdArgs = sCmdArgs & sCmdArgOut & """" & sOutputFileName & """"
        End If
        If (T0DB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgDebug
        End If

        '//注４）SJISのテキストファイルに保存する
        SjisWriter = New System.IO.StreamWriter(TempBatPath.Text _
                                                , False _
                                                , System.Text.Encoding.GetEncoding("shift_jis"))
        SjisWriter.WriteLine("set JAVA_HOME=" & JavaHomePath.Text)
        SjisWriter.WriteLine("cd /d " & DarumaClientPath.Text)
        SjisWriter.WriteLine("ShowFeatureTypes.cmd " & sCmdArgs)
        SjisWriter.Close()

        '//注５）保存したテキストファイルをバッチとして実行する
        myProcess = New Process
        With myProcess.StartInfo
            .WindowStyle = ProcessWindowStyle.Normal
            .ErrorDialog = True
            .FileName = Environment.GetEnvironmentVariable("ComSpec")
            .Arguments = "/c """ & TempBatPath.Text & """"
            .RedirectStandardOutput = False
            .UseShellExecute = False
            .CreateNoWindow = False
        End With
        myProcess.Start()
        myProcess.WaitForExit()
        myProcess.Close()

        '//注６）一時ファイル(.bat)を削除する
        If (T0CB.Checked) Then
            IO.File.Delete(TempBatPath.Text)
        End If

        MsgBox("ShowFeatureTypes Finished")
    End Sub

    ''' <summary>
    ''' SaveXMLFileDialog is shared by four buttons. A box takes its FileName only when a file is
    ''' chosen, as after a cancel it may still hold another tab's file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SaveXMLFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            RegFileResultPathText.Text = SaveXMLFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Fills FeatureListPathText, which Button1 passes as -out.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If SaveXMLFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FeatureListPathText.Text = SaveXMLFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Fills SubmitResultFilePathText, which SubmitBtn passes as -out.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If SaveXMLFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SubmitResultFilePathText.Text = SaveXMLFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Fills FeatureStructureFilePath, which Button6 passes as -out.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If SaveXMLFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FeatureStructureFilePath.Text = SaveXMLFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Options come first in the order -host, -debug, -xpath, -out, followed by two positional
    ''' values: the feature type name and then the namespace. With type abc and namespace urn:x the
    ''' tail is " abc urn:x".
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim sCmdArgs As String
        Dim sIPaddress As String
        Dim sOutputFileName As String
        Dim sFeatureType As String
        Dim sNameSpace As String
        Dim myProcess As Process
        Dim SjisWriter As System.IO.StreamWriter

        '//注１）通信するサーバのIPアドレスを取得する
        sIPaddress = IP1.Text & "." & IP2.Text & "." & IP3.Text & "." & IP4.Text

        '//注２）FeatureType名を取得する
        sFeatureType = " " & FeatureTypeName.Text

        '//注３）ターゲットネームスペースを取得する
        sNameSpace = " " & TargetNameSpace.Text

        '//注４）出力ファイル名
        sOutputFileName = FeatureStructureFilePath.Text

        '//注５）各オプションを、コマンドライン形式に変換する
        sCmdArgs = sCmdArgIP & sIPaddress
        If (T0DB.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgDebug
        End If
        If (T5XP.Checked) Then
            sCmdArgs = sCmdArgs & sCmdArgXPath
        End If
        If (sOutputFileName <> "") Then
            sCmdArgs = sCmdArgs & sCmdArgOut & """" & sOutputFileName & """"
        End If
        ' The positional values must stay last and in this order. An empty box leaves only a
        ' space, so that value is simply missing from the command.
        sCmdArgs = sCmdArgs & sFeatureType & sNameSpace

        '//注６）SJISのテキストファイルに保存する
        SjisWriter = New System.IO.StreamWriter(TempBatPath.Text _
                                                , False _
                                                , System.Text.Encoding.GetEncoding("shift_jis"))
        SjisWriter.WriteLine("set JAVA_HOME=" & JavaHomePath.Text)
        SjisWriter.WriteLine("cd /d " & DarumaClientPath.Text)
        SjisWriter.WriteLine("DescribeFeatureType.cmd " & sCmdArgs)
        SjisWriter.Close()

        '//注７）保存したテキストファイルをバッチとして実行する
        myProcess = New Process
        With myProcess.StartInfo
            .WindowStyle = ProcessWindowStyle.Normal
            .ErrorDialog = True
            .FileName = Environment.GetEnvironmentVariable("ComSpec")
            .Arguments = "/c """ & TempBatPath.Text & """"
            .RedirectStandardOutput = False
            .UseShellExecute = False
            .CreateNoWindow = False
        End With
        myProcess.Start()
        myProcess.WaitForExit()
        myProcess.Close()

        '//注８）一時ファイル(.bat)を削除する
        If (T0CB.Checked) Then
            IO.File.Delete(TempBatPath.Text)
        End If

        MsgBox("DescribeFeatureType Finished")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' FolderBrowserDialog1 is shared with the client-folder button. The box takes SelectedPath
        ' only when a folder is chosen, as after a cancel it may be the other folder.
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            JavaHomePath.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' DarumaClientPath is the folder every batch changes into before calling its .cmd.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            DarumaClientPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is unchecked, so after a cancel the box gets the dialog's earlier FileName
    ''' or an empty string. Every run writes its batch here, and an empty path makes the
    ''' StreamWriter constructor throw before any script runs.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        SaveBatFileDialog.ShowDialog()
        TempBatPath.Text = SaveBatFileDialog.FileName
    End Sub
End Class
