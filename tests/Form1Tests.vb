''' <summary>
''' Each test drives the real Form1 as a user would: the settings tab filled in, the tab's fields
''' set, its run button clicked, the "... Finished" message box closed. The batch runs through
''' stubs/cmd (ComSpec) and the stand-in client in stubs/client, whose data for the test host is
''' stubs/client/store/127.0.0.2.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private Const Ns As String = "http://example.org/shelter"
    ''' <summary>
    ''' Walks upward from the test binary folder through FindRoot until it finds a folder that holds
    ''' stubs, so the tests run from any build output depth.
    ''' </summary>
    Private ReadOnly Root As String = FindRoot(AppDomain.CurrentDomain.BaseDirectory)
    Private ReadOnly Client As String = Path.Combine(Root, "stubs", "client")
    ''' <summary>
    ''' This is the client's data folder for the host that Click selects. It is deleted here and in
    ''' Dispose, so every test starts with no registered FeatureTypes.
    ''' </summary>
    Private ReadOnly Store As String = Path.Combine(Client, "store", "127.0.0.2")
    ''' <summary>
    ''' A fresh random folder for each test instance holds the batch and every output. Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Batch As String = Path.Combine(Temp, "ClientCommand.bat")
    Private ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("shift_jis")

    Public Sub New()
        ' This is a process-wide variable, set before any form exists, so the batch each form
        ' writes runs through stubs/cmd.
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(Root, "stubs", "cmd"))
        If Directory.Exists(Store) Then Directory.Delete(Store, True)
        Directory.CreateDirectory(Temp)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Temp, True)
        If Directory.Exists(Store) Then Directory.Delete(Store, True)
    End Sub

    <Fact>
    Public Sub RegisterListsTheSchemasFeatureType()
        ' The second registration uses a folder name with a space, to show that quoted paths reach
        ' the client intact. It overwrites the stored schema, so the list still has one entry.
        Register()
        Assert.Equal({"Shelter " & Ns}, Types(XDocument.Load(Out("register.xml"))))
        Dim spaced = Directory.CreateDirectory(Out("my docs")).FullName
        File.Copy(Example("shelter.xsd"), Path.Combine(spaced, "shelter.xsd"))
        Register(Path.Combine(spaced, "shelter.xsd"), Path.Combine(spaced, "register.xml"))
        Assert.Equal({"Shelter " & Ns}, Types(XDocument.Load(Path.Combine(spaced, "register.xml"))))
    End Sub

    <Fact>
    Public Sub ListShowsTheRegisteredFeatureTypes()
        Register()
        Click(Function(f) f.Button1, Sub(f) f.FeatureListPathText.Text = Out("list.xml"))
        Assert.Equal({"Shelter " & Ns}, Types(XDocument.Load(Out("list.xml"))))
    End Sub

    <Fact>
    Public Sub DescribeWritesTheFeatureTypesDeclaration()
        Register()
        Describe(False)
        Dim decl = XDocument.Load(Out("describe.xml")).Root
        Assert.Equal("Shelter", decl.@name)
        ' Counts the element declarations nested under Shelter's own declaration. The expected
        ' three are name, address and capacity, as the XPath test lists them.
        Assert.Equal(3, decl.Descendants(decl.Name).Count())
    End Sub

    <Fact>
    Public Sub SendInsertsEachCsvLine()
        Register()
        ' Nothing leaves the encoding combo unchosen, so no -encode is sent and the client reads
        ' the CSV as UTF-8.
        Send(Example("shelters.csv"), Nothing)
        ' The client inserts one feature per CSV record, so 3 matches the three lines of
        ' shelters.csv.
        Assert.Equal("3", XDocument.Load(Out("send.xml")).Descendants("totalInserted").Single().Value)
    End Sub

    <Fact>
    Public Sub FetchWritesTheSentFeaturesAsCsv()
        Register()
        Send(Example("shelters.csv"), Nothing)
        Fetch(Nothing)
        ' Fetch writes one line per stored feature, in the mapping's column order. Line-for-line
        ' equality shows that send and fetch used the same mapping and that nothing was lost or
        ' reordered.
        Assert.Equal(File.ReadAllLines(Example("shelters.csv")), File.ReadAllLines(Out("fetch.csv")))
    End Sub

    <Fact>
    Public Sub DeleteBoxDecidesWhetherTheShiftJisBatchStays()
        ' A non-ASCII file name, which the batch must carry in its Shift_JIS text.
        Dim list = Out("一覧.xml")
        Click(Function(f) f.Button1, Sub(f) f.FeatureListPathText.Text = list)
        Assert.False(File.Exists(Batch))
        Assert.True(File.Exists(list))

        ' With the delete box unticked, the batch stays. Its exact three lines are pinned below,
        ' including the double space after the command name.
        Click(Function(f) f.Button1, Sub(f)
                                         f.FeatureListPathText.Text = list
                                         f.T0CB.Checked = False
                                     End Sub)
        Assert.Equal({"set JAVA_HOME=/usr/lib/jvm/default-java", "cd /d " & Client, "ShowFeatureTypes.cmd  -host 127.0.0.2 -out """ & list & """"},
                     File.ReadAllLines(Batch, ShiftJis))
    End Sub

    <Fact>
    Public Sub EmptyOutputBoxSendsNoOut()
        Click(Function(f) f.Button1, Sub(f) f.T0CB.Checked = False)
        ' With an empty output box, the command line ends after -host. The next line shows that no
        ' output file appeared in Temp either.
        Assert.Equal("ShowFeatureTypes.cmd  -host 127.0.0.2", File.ReadAllLines(Batch).Last())
        Assert.Equal({Batch}, Directory.GetFiles(Temp))
    End Sub

    <Fact>
    Public Sub DebugBoxKeepsTheClientsRequestFile()
        Click(Function(f) f.Button1)
        ' Without the debug box, the client deletes request.xml when it exits.
        Assert.False(File.Exists(Path.Combine(Store, "request.xml")))
        ' Store is not cleared between clicks in one test, so the kept file comes only from this
        ' second run with -debug.
        Click(Function(f) f.Button1, Sub(f) f.T0DB.Checked = True)
        Assert.True(File.Exists(Path.Combine(Store, "request.xml")))
    End Sub

    <Fact>
    Public Sub ChosenEncodingsReachTheClient()
        Register()
        Dim csv = Out("shift_jis.csv")
        ' Re-encodes the sample CSV as Shift_JIS. Send and Fetch then pass that encoding, and
        ' reading the result back with ShiftJis must give the original text.
        File.WriteAllText(csv, File.ReadAllText(Example("shelters.csv")), ShiftJis)
        Send(csv, "Shift_JIS")
        Fetch("Shift_JIS")
        Assert.Equal(File.ReadAllLines(Example("shelters.csv")), File.ReadAllLines(Out("fetch.csv"), ShiftJis))
    End Sub

    <Fact>
    Public Sub OnlyBodyAndXPathBoxesShapeTheResults()
        Register()
        Click(Function(f) f.SubmitBtn, Sub(f)
                                           FillSend(f, Example("shelters.csv"))
                                           f.T4OB.Checked = True
                                       End Sub)
        Assert.Equal("InsertResult", XDocument.Load(Out("send.xml")).Root.Name.LocalName)
        Click(Function(f) f.SubmitBtn, Sub(f)
                                           FillSend(f, Example("shelters.csv"))
                                           ' Each click builds a new form, so the body-only box is
                                           ' unticked here. The XPath lines therefore start at
                                           ' soap:Envelope.
                                           f.T4XP.Checked = True
                                       End Sub)
        Assert.Equal({"/soap:Envelope/soap:Body/InsertResult/totalInserted=3"}, File.ReadAllLines(Out("send.xml")))
        Describe(True)
        Assert.Equal({"/Shelter/name", "/Shelter/address", "/Shelter/capacity"}, File.ReadAllLines(Out("describe.xml")))
    End Sub

    Private Sub Register(Optional ByVal schema As String = Nothing, Optional ByVal result As String = Nothing)
        Click(Function(f) f.RegBtn, Sub(f)
                                        f.RegFilePathText.Text = If(schema, Example("shelter.xsd"))
                                        f.RegFileResultPathText.Text = If(result, Out("register.xml"))
                                    End Sub)
    End Sub

    Private Sub Describe(ByVal xpath As Boolean)
        Click(Function(f) f.Button6, Sub(f)
                                         f.FeatureTypeName.Text = "Shelter"
                                         f.TargetNameSpace.Text = Ns
                                         f.FeatureStructureFilePath.Text = Out("describe.xml")
                                         f.T5XP.Checked = xpath
                                     End Sub)
    End Sub

    Private Sub Send(ByVal csv As String, ByVal encoding As String)
        Click(Function(f) f.SubmitBtn, Sub(f)
                                           FillSend(f, csv)
                                           ' Nothing here leaves the combo without a chosen
                                           ' encoding.
                                           f.T4Combo.SelectedItem = encoding
                                       End Sub)
    End Sub

    Private Sub FillSend(ByVal form As DaRuMaClientGUI.Form1, ByVal csv As String)
        form.ConfigFilePathText2.Text = Example("mapping.xml")
        form.SubmitFilePathText.Text = csv
        form.SubmitResultFilePathText.Text = Out("send.xml")
    End Sub

    Private Sub Fetch(ByVal encoding As String)
        Click(Function(f) f.GetBtn, Sub(f)
                                        f.ConfigFilePathText1.Text = Example("mapping.xml")
                                        f.ReqFilePathText.Text = Example("query.xml")
                                        f.SaveFilePathText.Text = Out("fetch.csv")
                                        f.T3Combo.SelectedItem = encoding
                                    End Sub)
    End Sub

    ''' <summary>
    ''' Shows a Form1 on its own UI thread with the settings tab filled in (the delete box ticked),
    ''' lets fill set the fields, clicks the button on its tab, and closes the message box that
    ''' the run ends with. With the delete box still ticked, the batch file must be gone.
    ''' </summary>
    Private Sub Click(ByVal button As Func(Of DaRuMaClientGUI.Form1, Button), Optional ByVal fill As Action(Of DaRuMaClientGUI.Form1) = Nothing)
        ' Exceptions on the UI thread would not reach the test thread. They are kept here and
        ' rethrown after Join.
        Dim failure As Exception = Nothing
        Dim ui As New Thread(
            Sub()
                Try
                    ' The WinForms timer ticks on this UI thread, so it can fire only while a
                    ' modal loop, such as a dialog's, is running inside PerformClick.
                    Using form As New DaRuMaClientGUI.Form1, closer As New Windows.Forms.Timer With {.Interval = 200}
                        form.Show()
                        form.IP4.Text = "2"
                        form.JavaHomePath.Text = "/usr/lib/jvm/default-java"
                        form.DarumaClientPath.Text = Client
                        form.TempBatPath.Text = Batch
                        ' The delete box is ticked by default. fill runs afterwards and may untick
                        ' it, and the check after the click applies only while it stays ticked.
                        form.T0CB.Checked = True
                        If fill IsNot Nothing Then fill(form)
                        ' The button must sit directly on a TabPage; otherwise the cast fails and
                        ' the test reports a run failure.
                        form.TabControl1.SelectedTab = DirectCast(button(form).Parent, TabPage)
                        ' ToList copies OpenForms first, because closing a form changes that
                        ' collection during the loop.
                        AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of Form)().Where(Function(o) o IsNot form).ToList().ForEach(Sub(o) o.Close())
                        closer.Start()
                        ' PerformClick returns only after the run and its closing dialog finish,
                        ' so the files can be checked right away.
                        button(form).PerformClick()
                        If form.T0CB.Checked Then Assert.False(File.Exists(Batch))
                    End Using
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        ' WinForms controls and dialogs need a single-threaded apartment.
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception("run failed", failure)
    End Sub

    Private Function Types(ByVal list As XDocument) As IEnumerable(Of String)
        ' Gives "name namespace" for each FeatureType in document order, which matches the
        ' client's list output.
        Return list.Root.Elements("FeatureType").Select(Function(t) t.@name & " " & t.@namespace)
    End Function

    Private Function Example(ByVal name As String) As String
        Return Path.Combine(Client, "example", name)
    End Function

    Private Function Out(ByVal name As String) As String
        Return Path.Combine(Temp, name)
    End Function

    Private Shared Function FindRoot(ByVal folder As String) As String
        ' The trailing separator is trimmed first, because GetDirectoryName of a path ending in a
        ' separator returns the same folder. For example, …/bin/Debug/ becomes …/bin/Debug, whose
        ' parent is …/bin. The only stopping case is finding stubs.
        Return If(Directory.Exists(Path.Combine(folder, "stubs")), folder, FindRoot(Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))))
    End Function

End Class
