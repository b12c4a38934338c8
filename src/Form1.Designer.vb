Partial Class Form1

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenConfigFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenReqFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenConfigFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenSubmitFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TempBatPath As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DarumaClientPath As System.Windows.Forms.TextBox
    Friend WithEvents JavaHomePath As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IP4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents IP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents IP2 As System.Windows.Forms.TextBox
    Friend WithEvents IP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RegBtn As System.Windows.Forms.Button
    Friend WithEvents RegFileSelectBtn As System.Windows.Forms.Button
    Friend WithEvents RegFilePathText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SaveFileSelectBtn As System.Windows.Forms.Button
    Friend WithEvents SaveFilePathText As System.Windows.Forms.TextBox
    Friend WithEvents GetBtn As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ReqFileSelectBtn As System.Windows.Forms.Button
    Friend WithEvents ReqFilePathText As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ConfigFileSelectBtn1 As System.Windows.Forms.Button
    Friend WithEvents ConfigFilePathText1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SubmitBtn As System.Windows.Forms.Button
    Friend WithEvents SubmitFileSelectBtn As System.Windows.Forms.Button
    Friend WithEvents SubmitFilePathText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ConfigFileSelectBtn2 As System.Windows.Forms.Button
    Friend WithEvents ConfigFilePathText2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RegFileResultPathText As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents T0DB As System.Windows.Forms.CheckBox
    Friend WithEvents T0CB As System.Windows.Forms.CheckBox
    Friend WithEvents SaveBatFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FeatureTypeName As System.Windows.Forms.TextBox
    Friend WithEvents TargetNameSpace As System.Windows.Forms.TextBox
    Friend WithEvents FeatureStructureFilePath As System.Windows.Forms.TextBox
    Friend WithEvents T5XP As System.Windows.Forms.CheckBox
    Friend WithEvents SubmitResultFilePathText As System.Windows.Forms.TextBox
    Friend WithEvents T4OB As System.Windows.Forms.CheckBox
    Friend WithEvents T4XP As System.Windows.Forms.CheckBox
    Friend WithEvents T4Combo As System.Windows.Forms.ComboBox
    Friend WithEvents T3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents FeatureListPathText As System.Windows.Forms.TextBox
    Friend WithEvents SaveXMLFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button


    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使って変更するのは可能です。  
    'コード エディタを使って、変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenConfigFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenReqFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenConfigFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenSubmitFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.T0DB = New System.Windows.Forms.CheckBox()
        Me.T0CB = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TempBatPath = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DarumaClientPath = New System.Windows.Forms.TextBox()
        Me.JavaHomePath = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IP4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.IP3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.IP2 = New System.Windows.Forms.TextBox()
        Me.IP1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.RegFileResultPathText = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RegBtn = New System.Windows.Forms.Button()
        Me.RegFileSelectBtn = New System.Windows.Forms.Button()
        Me.RegFilePathText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.FeatureListPathText = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.T3Combo = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SaveFileSelectBtn = New System.Windows.Forms.Button()
        Me.SaveFilePathText = New System.Windows.Forms.TextBox()
        Me.GetBtn = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ReqFileSelectBtn = New System.Windows.Forms.Button()
        Me.ReqFilePathText = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ConfigFileSelectBtn1 = New System.Windows.Forms.Button()
        Me.ConfigFilePathText1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.T4Combo = New System.Windows.Forms.ComboBox()
        Me.T4XP = New System.Windows.Forms.CheckBox()
        Me.T4OB = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SubmitResultFilePathText = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SubmitBtn = New System.Windows.Forms.Button()
        Me.SubmitFileSelectBtn = New System.Windows.Forms.Button()
        Me.SubmitFilePathText = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ConfigFileSelectBtn2 = New System.Windows.Forms.Button()
        Me.ConfigFilePathText2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.T5XP = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FeatureStructureFilePath = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TargetNameSpace = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.FeatureTypeName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveBatFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(544, 336)
        Me.TabControl1.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.T0DB)
        Me.TabPage1.Controls.Add(Me.T0CB)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.TempBatPath)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.DarumaClientPath)
        Me.TabPage1.Controls.Add(Me.JavaHomePath)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.IP4)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.IP3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.IP2)
        Me.TabPage1.Controls.Add(Me.IP1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(536, 311)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本設定"
        '
        'T0DB
        '
        Me.T0DB.Location = New System.Drawing.Point(144, 216)
        Me.T0DB.Name = "T0DB"
        Me.T0DB.Size = New System.Drawing.Size(232, 24)
        Me.T0DB.TabIndex = 49
        Me.T0DB.Text = "デバック（中間ファイルを削除しない）"
        '
        'T0CB
        '
        Me.T0CB.Location = New System.Drawing.Point(144, 192)
        Me.T0CB.Name = "T0CB"
        Me.T0CB.Size = New System.Drawing.Size(232, 16)
        Me.T0CB.TabIndex = 48
        Me.T0CB.Text = "バッチファイルを自動的に削除する"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(456, 160)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(48, 24)
        Me.Button9.TabIndex = 47
        Me.Button9.Text = "保存"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(456, 120)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(48, 24)
        Me.Button8.TabIndex = 46
        Me.Button8.Text = "選択"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(456, 80)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 24)
        Me.Button7.TabIndex = 45
        Me.Button7.Text = "選択"
        '
        'TempBatPath
        '
        Me.TempBatPath.Location = New System.Drawing.Point(144, 160)
        Me.TempBatPath.Name = "TempBatPath"
        Me.TempBatPath.Size = New System.Drawing.Size(296, 19)
        Me.TempBatPath.TabIndex = 44
        Me.TempBatPath.Text = "C:\ClientCommand.bat"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(32, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "バッチファイル"
        '
        'DarumaClientPath
        '
        Me.DarumaClientPath.Location = New System.Drawing.Point(144, 120)
        Me.DarumaClientPath.Name = "DarumaClientPath"
        Me.DarumaClientPath.Size = New System.Drawing.Size(296, 19)
        Me.DarumaClientPath.TabIndex = 42
        Me.DarumaClientPath.Text = "C:\DaRuMa\Client"
        '
        'JavaHomePath
        '
        Me.JavaHomePath.Location = New System.Drawing.Point(144, 80)
        Me.JavaHomePath.Name = "JavaHomePath"
        Me.JavaHomePath.Size = New System.Drawing.Size(296, 19)
        Me.JavaHomePath.TabIndex = 41
        Me.JavaHomePath.Text = "C:\Program Files\Java\jre1.5.0_06"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(32, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Daruma Clientパス"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "JAVA_HOME パス"
        '
        'IP4
        '
        Me.IP4.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IP4.Location = New System.Drawing.Point(256, 40)
        Me.IP4.MaxLength = 3
        Me.IP4.Name = "IP4"
        Me.IP4.Size = New System.Drawing.Size(24, 19)
        Me.IP4.TabIndex = 38
        Me.IP4.Text = "1"
        Me.IP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(232, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 0)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "."
        '
        'IP3
        '
        Me.IP3.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IP3.Location = New System.Drawing.Point(224, 40)
        Me.IP3.MaxLength = 3
        Me.IP3.Name = "IP3"
        Me.IP3.Size = New System.Drawing.Size(24, 19)
        Me.IP3.TabIndex = 36
        Me.IP3.Text = "0"
        Me.IP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 0)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "."
        '
        'IP2
        '
        Me.IP2.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IP2.Location = New System.Drawing.Point(192, 40)
        Me.IP2.MaxLength = 3
        Me.IP2.Name = "IP2"
        Me.IP2.Size = New System.Drawing.Size(24, 19)
        Me.IP2.TabIndex = 34
        Me.IP2.Text = "0"
        Me.IP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IP1
        '
        Me.IP1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IP1.Location = New System.Drawing.Point(160, 40)
        Me.IP1.MaxLength = 3
        Me.IP1.Name = "IP1"
        Me.IP1.Size = New System.Drawing.Size(24, 19)
        Me.IP1.TabIndex = 33
        Me.IP1.Text = "127"
        Me.IP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "DaRuMaホストIPアドレス"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.RegFileResultPathText)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.RegBtn)
        Me.TabPage2.Controls.Add(Me.RegFileSelectBtn)
        Me.TabPage2.Controls.Add(Me.RegFilePathText)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(536, 311)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "新規Feature登録"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(456, 96)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "保存"
        '
        'RegFileResultPathText
        '
        Me.RegFileResultPathText.Location = New System.Drawing.Point(32, 96)
        Me.RegFileResultPathText.Name = "RegFileResultPathText"
        Me.RegFileResultPathText.Size = New System.Drawing.Size(408, 19)
        Me.RegFileResultPathText.TabIndex = 9
        Me.RegFileResultPathText.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(32, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(192, 16)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "[ 登録結果ファイル（.xml） - 出力 ]"
        '
        'RegBtn
        '
        Me.RegBtn.Location = New System.Drawing.Point(328, 152)
        Me.RegBtn.Name = "RegBtn"
        Me.RegBtn.Size = New System.Drawing.Size(176, 24)
        Me.RegBtn.TabIndex = 7
        Me.RegBtn.Text = "登録実行"
        '
        'RegFileSelectBtn
        '
        Me.RegFileSelectBtn.Location = New System.Drawing.Point(456, 40)
        Me.RegFileSelectBtn.Name = "RegFileSelectBtn"
        Me.RegFileSelectBtn.Size = New System.Drawing.Size(48, 24)
        Me.RegFileSelectBtn.TabIndex = 6
        Me.RegFileSelectBtn.Text = "選択"
        '
        'RegFilePathText
        '
        Me.RegFilePathText.Location = New System.Drawing.Point(32, 40)
        Me.RegFilePathText.Name = "RegFilePathText"
        Me.RegFilePathText.Size = New System.Drawing.Size(408, 19)
        Me.RegFilePathText.TabIndex = 5
        Me.RegFilePathText.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "スキーマファイル（.xsd） - 入力"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.FeatureListPathText)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(536, 311)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Feature一覧の取得"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(456, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 24)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "保存"
        '
        'FeatureListPathText
        '
        Me.FeatureListPathText.Location = New System.Drawing.Point(32, 40)
        Me.FeatureListPathText.Name = "FeatureListPathText"
        Me.FeatureListPathText.Size = New System.Drawing.Size(408, 19)
        Me.FeatureListPathText.TabIndex = 2
        Me.FeatureListPathText.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(32, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "[ 取得結果ファイル(.xml) - 出力 ]"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(352, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Feature一覧取得実行"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.T3Combo)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.SaveFileSelectBtn)
        Me.TabPage4.Controls.Add(Me.SaveFilePathText)
        Me.TabPage4.Controls.Add(Me.GetBtn)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.ReqFileSelectBtn)
        Me.TabPage4.Controls.Add(Me.ReqFilePathText)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.ConfigFileSelectBtn1)
        Me.TabPage4.Controls.Add(Me.ConfigFilePathText1)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(536, 311)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "データ取得"
        '
        'T3Combo
        '
        Me.T3Combo.Items.AddRange(New Object() {"UTF-8", "Shift_JIS", "EUC-JP"})
        Me.T3Combo.Location = New System.Drawing.Point(320, 208)
        Me.T3Combo.Name = "T3Combo"
        Me.T3Combo.Size = New System.Drawing.Size(184, 20)
        Me.T3Combo.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(320, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "[ エンコード指定 ]"
        '
        'SaveFileSelectBtn
        '
        Me.SaveFileSelectBtn.Location = New System.Drawing.Point(456, 152)
        Me.SaveFileSelectBtn.Name = "SaveFileSelectBtn"
        Me.SaveFileSelectBtn.Size = New System.Drawing.Size(48, 24)
        Me.SaveFileSelectBtn.TabIndex = 19
        Me.SaveFileSelectBtn.Text = "保存"
        '
        'SaveFilePathText
        '
        Me.SaveFilePathText.Location = New System.Drawing.Point(32, 152)
        Me.SaveFilePathText.Name = "SaveFilePathText"
        Me.SaveFilePathText.Size = New System.Drawing.Size(408, 19)
        Me.SaveFilePathText.TabIndex = 18
        Me.SaveFilePathText.Text = ""
        '
        'GetBtn
        '
        Me.GetBtn.Location = New System.Drawing.Point(320, 256)
        Me.GetBtn.Name = "GetBtn"
        Me.GetBtn.Size = New System.Drawing.Size(184, 24)
        Me.GetBtn.TabIndex = 17
        Me.GetBtn.Text = "受信実行"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(32, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "[ 取得ファイル(.csv) - 出力 ]"
        '
        'ReqFileSelectBtn
        '
        Me.ReqFileSelectBtn.Location = New System.Drawing.Point(456, 96)
        Me.ReqFileSelectBtn.Name = "ReqFileSelectBtn"
        Me.ReqFileSelectBtn.Size = New System.Drawing.Size(48, 24)
        Me.ReqFileSelectBtn.TabIndex = 15
        Me.ReqFileSelectBtn.Text = "選択"
        '
        'ReqFilePathText
        '
        Me.ReqFilePathText.Location = New System.Drawing.Point(32, 96)
        Me.ReqFilePathText.Name = "ReqFilePathText"
        Me.ReqFilePathText.Size = New System.Drawing.Size(408, 19)
        Me.ReqFilePathText.TabIndex = 14
        Me.ReqFilePathText.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(32, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(184, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "MISPクエリファイル（.xml） - 入力"
        '
        'ConfigFileSelectBtn1
        '
        Me.ConfigFileSelectBtn1.Location = New System.Drawing.Point(456, 40)
        Me.ConfigFileSelectBtn1.Name = "ConfigFileSelectBtn1"
        Me.ConfigFileSelectBtn1.Size = New System.Drawing.Size(48, 24)
        Me.ConfigFileSelectBtn1.TabIndex = 12
        Me.ConfigFileSelectBtn1.Text = "選択"
        '
        'ConfigFilePathText1
        '
        Me.ConfigFilePathText1.Location = New System.Drawing.Point(32, 40)
        Me.ConfigFilePathText1.Name = "ConfigFilePathText1"
        Me.ConfigFilePathText1.Size = New System.Drawing.Size(408, 19)
        Me.ConfigFilePathText1.TabIndex = 11
        Me.ConfigFilePathText1.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(32, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(264, 16)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "スキーマCSVマッピング定義ファイル(.xml) "
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.T4Combo)
        Me.TabPage5.Controls.Add(Me.T4XP)
        Me.TabPage5.Controls.Add(Me.T4OB)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.SubmitResultFilePathText)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.SubmitBtn)
        Me.TabPage5.Controls.Add(Me.SubmitFileSelectBtn)
        Me.TabPage5.Controls.Add(Me.SubmitFilePathText)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.ConfigFileSelectBtn2)
        Me.TabPage5.Controls.Add(Me.ConfigFilePathText2)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(536, 311)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "データ送信"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(320, 192)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 16)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "[ エンコード指定 ]"
        '
        'T4Combo
        '
        Me.T4Combo.Items.AddRange(New Object() {"UTF-8", "Shift_JIS", "EUC-JP"})
        Me.T4Combo.Location = New System.Drawing.Point(320, 208)
        Me.T4Combo.Name = "T4Combo"
        Me.T4Combo.Size = New System.Drawing.Size(184, 20)
        Me.T4Combo.TabIndex = 20
        '
        'T4XP
        '
        Me.T4XP.Location = New System.Drawing.Point(32, 208)
        Me.T4XP.Name = "T4XP"
        Me.T4XP.Size = New System.Drawing.Size(184, 24)
        Me.T4XP.TabIndex = 19
        Me.T4XP.Text = "Xpath（XPathによる出力モード）"
        '
        'T4OB
        '
        Me.T4OB.Location = New System.Drawing.Point(32, 184)
        Me.T4OB.Name = "T4OB"
        Me.T4OB.Size = New System.Drawing.Size(240, 16)
        Me.T4OB.TabIndex = 18
        Me.T4OB.Text = "onlybody（SOAPのBODY部分のみを出力）"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(456, 152)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 24)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "保存"
        '
        'SubmitResultFilePathText
        '
        Me.SubmitResultFilePathText.Location = New System.Drawing.Point(32, 152)
        Me.SubmitResultFilePathText.Name = "SubmitResultFilePathText"
        Me.SubmitResultFilePathText.Size = New System.Drawing.Size(408, 19)
        Me.SubmitResultFilePathText.TabIndex = 16
        Me.SubmitResultFilePathText.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(32, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(192, 16)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "[ 送信結果ファイル(.xml) - 出力 ]"
        '
        'SubmitBtn
        '
        Me.SubmitBtn.Location = New System.Drawing.Point(320, 256)
        Me.SubmitBtn.Name = "SubmitBtn"
        Me.SubmitBtn.Size = New System.Drawing.Size(184, 24)
        Me.SubmitBtn.TabIndex = 13
        Me.SubmitBtn.Text = "送信実行"
        '
        'SubmitFileSelectBtn
        '
        Me.SubmitFileSelectBtn.Location = New System.Drawing.Point(456, 96)
        Me.SubmitFileSelectBtn.Name = "SubmitFileSelectBtn"
        Me.SubmitFileSelectBtn.Size = New System.Drawing.Size(48, 24)
        Me.SubmitFileSelectBtn.TabIndex = 12
        Me.SubmitFileSelectBtn.Text = "選択"
        '
        'SubmitFilePathText
        '
        Me.SubmitFilePathText.Location = New System.Drawing.Point(32, 96)
        Me.SubmitFilePathText.Name = "SubmitFilePathText"
        Me.SubmitFilePathText.Size = New System.Drawing.Size(408, 19)
        Me.SubmitFilePathText.TabIndex = 11
        Me.SubmitFilePathText.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "送信ファイル(.csv) - 入力"
        '
        'ConfigFileSelectBtn2
        '
        Me.ConfigFileSelectBtn2.Location = New System.Drawing.Point(456, 40)
        Me.ConfigFileSelectBtn2.Name = "ConfigFileSelectBtn2"
        Me.ConfigFileSelectBtn2.Size = New System.Drawing.Size(48, 24)
        Me.ConfigFileSelectBtn2.TabIndex = 9
        Me.ConfigFileSelectBtn2.Text = "選択"
        '
        'ConfigFilePathText2
        '
        Me.ConfigFilePathText2.Location = New System.Drawing.Point(32, 40)
        Me.ConfigFilePathText2.Name = "ConfigFilePathText2"
        Me.ConfigFilePathText2.Size = New System.Drawing.Size(408, 19)
        Me.ConfigFilePathText2.TabIndex = 8
        Me.ConfigFilePathText2.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 24)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "スキーマCSVマッピング定義ファイル(.xml) "
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button6)
        Me.TabPage6.Controls.Add(Me.T5XP)
        Me.TabPage6.Controls.Add(Me.Button5)
        Me.TabPage6.Controls.Add(Me.FeatureStructureFilePath)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.TargetNameSpace)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.FeatureTypeName)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(536, 311)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Featureの構造を取得"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(320, 216)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(184, 24)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "Feature構造取得実行"
        '
        'T5XP
        '
        Me.T5XP.Location = New System.Drawing.Point(32, 192)
        Me.T5XP.Name = "T5XP"
        Me.T5XP.Size = New System.Drawing.Size(200, 16)
        Me.T5XP.TabIndex = 8
        Me.T5XP.Text = "Xpath（XPathによる出力モード）"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(456, 152)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 24)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "保存"
        '
        'FeatureStructureFilePath
        '
        Me.FeatureStructureFilePath.Location = New System.Drawing.Point(32, 152)
        Me.FeatureStructureFilePath.Name = "FeatureStructureFilePath"
        Me.FeatureStructureFilePath.Size = New System.Drawing.Size(408, 19)
        Me.FeatureStructureFilePath.TabIndex = 5
        Me.FeatureStructureFilePath.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(32, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 16)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "[ 取得ファイル(.xml) - 出力 ]"
        '
        'TargetNameSpace
        '
        Me.TargetNameSpace.Location = New System.Drawing.Point(32, 96)
        Me.TargetNameSpace.Name = "TargetNameSpace"
        Me.TargetNameSpace.Size = New System.Drawing.Size(408, 19)
        Me.TargetNameSpace.TabIndex = 3
        Me.TargetNameSpace.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(32, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "ターゲット名前空間"
        '
        'FeatureTypeName
        '
        Me.FeatureTypeName.Location = New System.Drawing.Point(32, 40)
        Me.FeatureTypeName.Name = "FeatureTypeName"
        Me.FeatureTypeName.Size = New System.Drawing.Size(408, 19)
        Me.FeatureTypeName.TabIndex = 1
        Me.FeatureTypeName.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(32, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(224, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "FeatureType名"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(544, 334)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.Text = "DaRuMa Client ツール"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
