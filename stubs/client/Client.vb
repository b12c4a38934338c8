''' <summary>
''' Stand-in for the client's five commands (a Java program) and for the data server that they
''' talk to at -host; neither can be had here. The first argument names the command, the rest are
''' the options that the command's .cmd got. The server's data for a host address is the folder
''' store/&lt;host&gt;/ in the client folder: for each registered FeatureType its schema
''' (&lt;name&gt;.xsd) and the features sent for it (&lt;name&gt;.features.xml).
''' </summary>
Module Client

    Private Const XsNs As String = "http://www.w3.org/2001/XMLSchema"
    Private ReadOnly NL As String = Environment.NewLine
    Private ReadOnly Opt As New Dictionary(Of String, String)
    Private ReadOnly Words As New List(Of String)
    Private Store As String
    Private Request As String

    Function Main(ByVal args As String()) As Integer
        Try
            For i = 1 To args.Length - 1
                Select Case args(i)
                    Case "-debug", "-onlybody", "-xpath"
                        Opt(args(i)) = ""
                    Case "-host", "-in", "-out", "-csvcfg", "-encode"
                        Opt(args(i)) = args(i + 1)
                        i += 1
                    Case Else
                        Words.Add(args(i))
                End Select
            Next
            CheckJava()
            Store = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "store", Needed("-host")))
            Directory.CreateDirectory(Store)
            Select Case args(0)
                Case "RegisterFeatureType" : Output(Register(), New UTF8Encoding(False))
                Case "ShowFeatureTypes" : Output(Show(), New UTF8Encoding(False))
                Case "DescribeFeatureType" : Output(Describe(), New UTF8Encoding(False))
                Case "CsvInsert" : Output(Insert(), New UTF8Encoding(False))
                Case "CsvGetFeature" : Output(GetFeature(), Enc())
                Case Else : Throw New Exception("unknown command " & args(0))
            End Select
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(args.FirstOrDefault() & ": " & ex.Message)
            Return 1
        Finally
            If Request IsNot Nothing AndAlso Opt.ContainsKey("-debug") Then
                Console.Error.WriteLine("request kept: " & Request)
            ElseIf Request IsNot Nothing Then
                File.Delete(Request)
            End If
        End Try
    End Function

    ''' <summary>The client runs on Java: JAVA_HOME must hold a runnable bin/java.</summary>
    Private Sub CheckJava()
        Dim java = Path.Combine(If(Environment.GetEnvironmentVariable("JAVA_HOME"), ""), "bin", "java")
        Try
            Using p = Process.Start(New ProcessStartInfo(java, "-version") With {.UseShellExecute = False, .RedirectStandardError = True})
                p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode = 0 Then Return
            End Using
        Catch ex As ComponentModel.Win32Exception
        End Try
        Throw New Exception("no Java runtime at " & java & "; set JAVA_HOME")
    End Sub

    Private Function Register() As String
        Dim schema = Load(Needed("-in"))
        SaveRequest(schema)
        Dim result = NewDoc("RegisterResult")
        For Each decl As XmlElement In schema.DocumentElement.SelectNodes("xs:element", Xs(schema))
            schema.Save(Path.Combine(Store, decl.GetAttribute("name") & ".xsd"))
            AddType(result, decl.GetAttribute("name"), schema.DocumentElement.GetAttribute("targetNamespace"))
        Next
        Return result.OuterXml & NL
    End Function

    Private Function Show() As String
        SaveRequest(NewDoc("GetFeatureTypes"))
        Dim result = NewDoc("FeatureTypeList")
        For Each file In Directory.GetFiles(Store, "*.xsd").OrderBy(Function(f) f)
            AddType(result, Path.GetFileNameWithoutExtension(file), Load(file).DocumentElement.GetAttribute("targetNamespace"))
        Next
        Return result.OuterXml & NL
    End Function

    Private Function Describe() As String
        Dim name = If(Words.Count > 0, Words(0), "")
        Dim ns = If(Words.Count > 1, Words(1), "")
        Dim request = NewDoc("DescribeFeatureType")
        request.DocumentElement.SetAttribute("typeName", name)
        request.DocumentElement.SetAttribute("namespace", ns)
        SaveRequest(request)
        Dim decl = Declaration(name)
        If decl.OwnerDocument.DocumentElement.GetAttribute("targetNamespace") <> ns Then
            Throw New Exception("FeatureType " & name & " is not in namespace " & ns)
        End If
        If Not Opt.ContainsKey("-xpath") Then Return decl.OuterXml & NL
        Dim paths As New List(Of String)
        Walk(decl, "/" & name, paths)
        Return String.Concat(paths.Select(Function(p) p & NL))
    End Function

    Private Function Insert() As String
        Dim map = Load(Needed("-csvcfg"))
        Dim name = map.DocumentElement.GetAttribute("typeName")
        Dim cols = Columns(map, name)
        Dim request = NewDoc("Insert")
        Using csv As New FileIO.TextFieldParser(Needed("-in"), Enc())
            csv.SetDelimiters(",")
            While Not csv.EndOfData
                Dim fields = csv.ReadFields()
                Dim feature = request.CreateElement(name)
                For c = 0 To Math.Min(cols.Count, fields.Length) - 1
                    Dim node = feature
                    For Each part In cols(c).Split("/"c)
                        node = If(node(part), DirectCast(node.AppendChild(request.CreateElement(part)), XmlElement))
                    Next
                    node.InnerText = fields(c)
                Next
                request.DocumentElement.AppendChild(feature)
            End While
        End Using
        SaveRequest(request)
        Dim stored = Features(name)
        For Each feature As XmlNode In request.DocumentElement.ChildNodes
            stored.DocumentElement.AppendChild(stored.ImportNode(feature, True))
        Next
        stored.Save(Path.Combine(Store, name & ".features.xml"))
        Dim result As New XmlDocument
        result.LoadXml("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><InsertResult><totalInserted>" &
                       request.DocumentElement.ChildNodes.Count & "</totalInserted></InsertResult></soap:Body></soap:Envelope>")
        Dim root = If(Opt.ContainsKey("-onlybody"), result.DocumentElement.FirstChild.FirstChild, result.DocumentElement)
        If Opt.ContainsKey("-xpath") Then Return XPathLines(root, "")
        Return root.OuterXml & NL
    End Function

    Private Function GetFeature() As String
        Dim query = Load(Needed("-in"))
        SaveRequest(query)
        Dim name = query.DocumentElement.GetAttribute("typeName")
        Dim cols = Columns(Load(Needed("-csvcfg")), name)
        Dim csv As New StringBuilder
        For Each feature As XmlNode In Features(name).DocumentElement.ChildNodes
            csv.Append(String.Join(",", cols.Select(Function(c) CsvField(feature.SelectSingleNode(c)?.InnerText))) & NL)
        Next
        Return csv.ToString()
    End Function

    ''' <summary>The mapping's columns in order, each the path of an element under the FeatureType.</summary>
    Private Function Columns(ByVal map As XmlDocument, ByVal name As String) As List(Of String)
        Dim known As New List(Of String)
        Walk(Declaration(name), "", known)
        Dim cols As New List(Of String)
        For Each col As XmlElement In map.DocumentElement.SelectNodes("column")
            cols.Add(col.GetAttribute("name"))
            If Not known.Contains("/" & cols.Last()) Then
                Throw New Exception("column " & cols.Last() & " names no element of FeatureType " & name)
            End If
        Next
        Return cols
    End Function

    Private Function Declaration(ByVal name As String) As XmlElement
        Dim file = Path.Combine(Store, name & ".xsd")
        If name <> "" AndAlso IO.File.Exists(file) Then
            Dim schema = Load(file)
            For Each decl As XmlElement In schema.DocumentElement.SelectNodes("xs:element", Xs(schema))
                If decl.GetAttribute("name") = name Then Return decl
            Next
        End If
        Throw New Exception("FeatureType " & name & " is not registered at " & Opt("-host"))
    End Function

    ''' <summary>Adds the XPath of each element declared under decl, in its inline or named type.</summary>
    Private Sub Walk(ByVal decl As XmlElement, ByVal path As String, ByVal paths As List(Of String))
        AddPaths(decl, path, paths)
        Dim type = decl.GetAttribute("type")
        For Each named As XmlElement In decl.OwnerDocument.DocumentElement.SelectNodes("xs:complexType", Xs(decl.OwnerDocument))
            If type <> "" AndAlso named.GetAttribute("name") = type.Substring(type.IndexOf(":"c) + 1) Then AddPaths(named, path, paths)
        Next
    End Sub

    Private Sub AddPaths(ByVal node As XmlNode, ByVal path As String, ByVal paths As List(Of String))
        For Each child In node.ChildNodes.OfType(Of XmlElement)().Where(Function(e) e.NamespaceURI = XsNs)
            If child.LocalName = "element" Then
                paths.Add(path & "/" & child.GetAttribute("name"))
                Walk(child, paths.Last(), paths)
            ElseIf child.LocalName <> "annotation" Then
                AddPaths(child, path, paths)
            End If
        Next
    End Sub

    Private Function XPathLines(ByVal node As XmlNode, ByVal parent As String) As String
        Dim path = parent & "/" & node.Name
        Dim children = node.ChildNodes.OfType(Of XmlElement)()
        If Not children.Any() Then Return path & "=" & node.InnerText & NL
        Return String.Concat(children.Select(Function(c) XPathLines(c, path)))
    End Function

    Private Function CsvField(ByVal value As String) As String
        value = If(value, "")
        If value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return value
        Return """" & value.Replace("""", """""") & """"
    End Function

    Private Function Features(ByVal name As String) As XmlDocument
        Dim file = Path.Combine(Store, name & ".features.xml")
        Return If(IO.File.Exists(file), Load(file), NewDoc("features"))
    End Function

    Private Sub AddType(ByVal list As XmlDocument, ByVal name As String, ByVal ns As String)
        Dim type = list.CreateElement("FeatureType")
        type.SetAttribute("name", name)
        type.SetAttribute("namespace", ns)
        list.DocumentElement.AppendChild(type)
    End Sub

    ''' <summary>Keeps the request sent to the server as store/&lt;host&gt;/request.xml.</summary>
    Private Sub SaveRequest(ByVal doc As XmlDocument)
        Request = Path.Combine(Store, "request.xml")
        doc.Save(Request)
    End Sub

    Private Sub Output(ByVal text As String, ByVal encoding As Encoding)
        Dim bytes = encoding.GetBytes(text)
        If Opt.ContainsKey("-out") Then
            File.WriteAllBytes(Opt("-out"), bytes)
        Else
            Console.OpenStandardOutput().Write(bytes, 0, bytes.Length)
        End If
    End Sub

    Private Function Enc() As Encoding
        Return If(Opt.ContainsKey("-encode"), Encoding.GetEncoding(Opt("-encode")), New UTF8Encoding(False))
    End Function

    Private Function Needed(ByVal key As String) As String
        If Not Opt.ContainsKey(key) Then Throw New Exception(key & " is missing")
        Return Opt(key)
    End Function

    Private Function Load(ByVal file As String) As XmlDocument
        Dim doc As New XmlDocument
        doc.Load(file)
        Return doc
    End Function

    Private Function NewDoc(ByVal root As String) As XmlDocument
        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateElement(root))
        Return doc
    End Function

    Private Function Xs(ByVal doc As XmlDocument) As XmlNamespaceManager
        Dim names As New XmlNamespaceManager(doc.NameTable)
        names.AddNamespace("xs", XsNs)
        Return names
    End Function

End Module
