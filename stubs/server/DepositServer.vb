' Stand-in for the remote deposit server, which can't be had here. Serves the deposit service
' (priroRo, namespace http://lanlavia.example/) and its master service (priroRoMaster, namespace
' http://lanlavia.com/) over SOAP on this machine, with the operations the BraleRo client calls.
' Companies, users, document types and earlier uploads come from seed.xml; the server keeps them,
' with the users and documents it adds, in state.xml in its data folder, and writes each finished
' upload there too.
'
' Usage: DepositServer [port] [data folder] [seed file]   (defaults: 8731, ./data, seed.xml beside it)
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Module DepositServer
    Const NsDeposit As String = "http://lanlavia.example/"
    Const NsMaster As String = "http://lanlavia.com/"

    ReadOnly Data As New DataSet("deposit")
    ReadOnly Parts As New Dictionary(Of Integer, MemoryStream)
    ReadOnly Pins As New Random
    Dim DataFolder As String

    Function Main(ByVal args As String()) As Integer
        Dim Port As String = If(args.Length > 0, args(0), "8731")
        Dim Here As String = AppDomain.CurrentDomain.BaseDirectory
        DataFolder = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(Here, "data")))
        MakeTables()
        Dim State As String = Path.Combine(DataFolder, "state.xml")
        Data.ReadXml(If(File.Exists(State), State, If(args.Length > 2, args(2), Path.Combine(Here, "seed.xml"))), XmlReadMode.IgnoreSchema)
        Data.AcceptChanges()

        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://localhost:" & Port & "/")
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Listener.Start()
        AddHandler Console.CancelKeyPress, Sub(s, e) Listener.Stop()
        Console.WriteLine("Deposit server listening on port " & Port & ", data in " & DataFolder)
        While Listener.IsListening
            Dim Context As HttpListenerContext
            Try
                Context = Listener.GetContext()
            Catch ex As Exception When Not Listener.IsListening
                Exit While
            End Try
            Try
                Answer(Context)
            Catch ex As Exception
                Console.WriteLine("Error: " & ex.Message)
            End Try
        End While
        Return 0
    End Function

    Sub MakeTables()
        Dim t As DataTable = Data.Tables.Add("companies")
        t.Columns.Add("ref", GetType(String))
        t.Columns.Add("password", GetType(String))
        t.Columns.Add("name", GetType(String))
        t = Data.Tables.Add("doctypes")
        t.Columns.Add("doctypeid", GetType(Integer))
        t.Columns.Add("doctyperef", GetType(String))
        t.Columns.Add("doctypedesc", GetType(String))
        t = Data.Tables.Add("users")
        t.Columns.Add("companyref", GetType(String))
        t.Columns.Add("userref", GetType(String))
        t.Columns.Add("userpass", GetType(String))
        t.Columns.Add("usercreatedate", GetType(DateTime)).DateTimeMode = DataSetDateTime.Unspecified
        t = Data.Tables.Add("documents")
        t.Columns.Add("docid", GetType(Integer))
        t.Columns.Add("companyref", GetType(String))
        t.Columns.Add("userref", GetType(String))
        t.Columns.Add("doctype", GetType(String))
        t.Columns.Add("docfilename", GetType(String))
        t.Columns.Add("doclen", GetType(Integer))
        t.Columns.Add("doccreated", GetType(DateTime)).DateTimeMode = DataSetDateTime.Unspecified
        t.Columns.Add("finished", GetType(Boolean))
    End Sub

    ''' <summary>Reads one SOAP request, runs its operation and writes the SOAP answer.</summary>
    Sub Answer(ByVal Context As HttpListenerContext)
        Dim Request As New XmlDocument
        Request.Load(Context.Request.InputStream)
        Dim Body As XmlElement = Request.DocumentElement.ChildNodes.OfType(Of XmlElement).FirstOrDefault(Function(n) n.LocalName = "Body")
        Dim Call1 As XmlElement = If(Body Is Nothing, Nothing, Body.ChildNodes.OfType(Of XmlElement).FirstOrDefault())
        Dim Args As New Dictionary(Of String, String)
        If Call1 IsNot Nothing Then
            For Each a As XmlElement In Call1.ChildNodes.OfType(Of XmlElement)
                Args(a.LocalName) = a.InnerText
            Next
        End If
        Dim Op As String = If(Call1 Is Nothing, "", Call1.LocalName)
        Dim Ns As String = If(Call1 Is Nothing, "", Call1.NamespaceURI)
        Console.WriteLine(Ns & Op)
        Dim Result As DataSet = Run(Ns, Op, Args)
        If Data.HasChanges() Then
            Directory.CreateDirectory(DataFolder)
            Data.WriteXml(Path.Combine(DataFolder, "state.xml"))
            Data.AcceptChanges()
        End If

        Dim Settings As New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .OmitXmlDeclaration = False}
        Using ms As New MemoryStream
            Using w As XmlWriter = XmlWriter.Create(ms, Settings)
                w.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/")
                w.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/")
                If Result Is Nothing Then
                    Context.Response.StatusCode = 500
                    w.WriteStartElement("soap", "Fault", "http://schemas.xmlsoap.org/soap/envelope/")
                    w.WriteElementString("faultcode", "soap:Client")
                    w.WriteElementString("faultstring", "Unknown operation " & Ns & Op)
                    w.WriteEndElement()
                Else
                    w.WriteStartElement(Op & "Response", Ns)
                    w.WriteStartElement(Op & "Result", Ns)
                    CType(Result, IXmlSerializable).WriteXml(w)
                    w.WriteEndElement()
                    w.WriteEndElement()
                End If
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
            Context.Response.ContentType = "text/xml; charset=utf-8"
            Context.Response.ContentLength64 = ms.Length
            ms.WriteTo(Context.Response.OutputStream)
        End Using
        Context.Response.Close()
    End Sub

    ''' <summary>The answer to one operation, or Nothing when the service has no such operation.</summary>
    Function Run(ByVal Ns As String, ByVal Op As String, ByVal Args As Dictionary(Of String, String)) As DataSet
        If Ns = NsMaster AndAlso Op = "GetDocTypeList" Then Return GetDocTypeList(Arg(Args, "MasterPassword"))
        If Ns <> NsDeposit Then Return Nothing
        Select Case Op
            Case "GetCompanyDetails", "GetUsers", "CreateUser", "CreateDocument", "SaveDocChunk", "FinishDocument", "CompanyGetLastDocsUploaded"
            Case Else
                Return Nothing
        End Select
        Dim Company As DataRow = Data.Tables("companies").Rows.Cast(Of DataRow).FirstOrDefault(
            Function(r) String.Equals(r("ref"), Arg(Args, "CompanyRef"), StringComparison.OrdinalIgnoreCase) AndAlso r("password") = Arg(Args, "CompanyPassword"))
        If Company Is Nothing Then Return Status("err", "Invalid Company Reference or Password")
        Dim CompanyRef As String = Company("ref")
        Select Case Op
            Case "GetCompanyDetails"
                Dim t As New DataTable("company")
                t.Columns.Add("cmpref", GetType(String))
                t.Columns.Add("cmpname", GetType(String))
                t.Rows.Add(CompanyRef, Company("name"))
                Return Status("ok", "", t)
            Case "GetUsers"
                Return Status("ok", "", Users(CompanyRef))
            Case "CreateUser"
                Return CreateUser(CompanyRef, Arg(Args, "UserRef"))
            Case "CreateDocument"
                Return CreateDocument(CompanyRef, Arg(Args, "UserRef"), Arg(Args, "DocType"), Arg(Args, "DocName"))
            Case "SaveDocChunk"
                Return SaveDocChunk(CompanyRef, Arg(Args, "DocID"), Arg(Args, "Contents"))
            Case "FinishDocument"
                Return FinishDocument(CompanyRef, Arg(Args, "DocID"))
            Case Else
                Return LastDocs(CompanyRef, CInt(Val(Arg(Args, "nDocs"))))
        End Select
    End Function

    Function Arg(ByVal Args As Dictionary(Of String, String), ByVal Name As String) As String
        Dim v As String = ""
        Args.TryGetValue(Name, v)
        Return v
    End Function

    ''' <summary>Table 0 is the status, with retval and errmsg; the given tables follow.</summary>
    Function Status(ByVal RetVal As String, ByVal ErrMsg As String, ByVal ParamArray Tables As DataTable()) As DataSet
        Dim ds As New DataSet("Results")
        Dim s As DataTable = ds.Tables.Add("status")
        s.Columns.Add("retval", GetType(String))
        s.Columns.Add("errmsg", GetType(String))
        s.Rows.Add(RetVal, ErrMsg)
        For Each t As DataTable In Tables
            ds.Tables.Add(t)
        Next
        ds.AcceptChanges()
        Return ds
    End Function

    Function GetDocTypeList(ByVal MasterPassword As String) As DataSet
        Dim n As Integer
        If Not Integer.TryParse(MasterPassword, n) OrElse n Mod 17 <> 0 Then Return Status("err", "Invalid Master Password")
        Return Status("ok", "", Data.Tables("doctypes").Copy())
    End Function

    Function Users(ByVal CompanyRef As String) As DataTable
        Dim t As DataTable = Data.Tables("users").Clone()
        t.TableName = "users"
        For Each r As DataRow In Data.Tables("users").Rows.Cast(Of DataRow).Where(Function(u) u("companyref") = CompanyRef).OrderBy(Function(u) CDate(u("usercreatedate")))
            t.ImportRow(r)
        Next
        t.Columns.Remove("companyref")
        Return t
    End Function

    Function HasUser(ByVal CompanyRef As String, ByVal UserRef As String) As Boolean
        Return Data.Tables("users").Rows.Cast(Of DataRow).Any(
            Function(r) r("companyref") = CompanyRef AndAlso String.Equals(r("userref"), UserRef, StringComparison.OrdinalIgnoreCase))
    End Function

    Function CreateUser(ByVal CompanyRef As String, ByVal UserRef As String) As DataSet
        If UserRef = "" Then Return Status("err", "No User Reference given")
        If HasUser(CompanyRef, UserRef) Then
            Return Status("err", "User " & UserRef & " already exists")
        End If
        Dim Pin As String = Pins.Next(1000, 10000).ToString()
        Data.Tables("users").Rows.Add(CompanyRef, UserRef, Pin, Now)
        Dim t As New DataTable("user")
        t.Columns.Add("userref", GetType(String))
        t.Columns.Add("userpass", GetType(String))
        t.Rows.Add(UserRef, Pin)
        Return Status("ok", "", t)
    End Function

    Function CreateDocument(ByVal CompanyRef As String, ByVal UserRef As String, ByVal DocType As String, ByVal DocName As String) As DataSet
        If Not HasUser(CompanyRef, UserRef) Then
            Return Status("err", "Unknown User " & UserRef)
        End If
        If Not Data.Tables("doctypes").Rows.Cast(Of DataRow).Any(Function(r) r("doctyperef") = DocType) Then
            Return Status("err", "Unknown Document Type " & DocType)
        End If
        Dim Docs As DataTable = Data.Tables("documents")
        Dim DocID As Integer = 1 + Docs.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("docid"))).DefaultIfEmpty(0).Max()
        Dim FileName As String = DocName.Substring(Math.Max(DocName.LastIndexOf("/"c), DocName.LastIndexOf("\"c)) + 1)
        Docs.Rows.Add(DocID, CompanyRef, UserRef, DocType, FileName, 0, Now, False)
        Parts(DocID) = New MemoryStream
        Dim t As New DataTable("document")
        t.Columns.Add("docid", GetType(Integer))
        t.Rows.Add(DocID)
        Return Status("ok", "", t)
    End Function

    ''' <summary>The company's document that is still being received, or Nothing.</summary>
    Function OpenDocument(ByVal CompanyRef As String, ByVal DocID As String) As DataRow
        Return Data.Tables("documents").Rows.Cast(Of DataRow).FirstOrDefault(
            Function(r) r("docid").ToString() = DocID AndAlso r("companyref") = CompanyRef AndAlso Not CBool(r("finished")))
    End Function

    Function SaveDocChunk(ByVal CompanyRef As String, ByVal DocID As String, ByVal Contents As String) As DataSet
        Dim Doc As DataRow = OpenDocument(CompanyRef, DocID)
        If Doc Is Nothing Then Return Status("err", "No open Document " & DocID)
        Dim Bytes As Byte() = Convert.FromBase64String(Contents)
        Parts(CInt(Doc("docid"))).Write(Bytes, 0, Bytes.Length)
        Return Status("ok", "")
    End Function

    Function FinishDocument(ByVal CompanyRef As String, ByVal DocID As String) As DataSet
        Dim Doc As DataRow = OpenDocument(CompanyRef, DocID)
        If Doc Is Nothing Then Return Status("err", "No open Document " & DocID)
        Dim Id As Integer = CInt(Doc("docid"))
        Dim Folder As String = Path.Combine(DataFolder, CompanyRef)
        Directory.CreateDirectory(Folder)
        File.WriteAllBytes(Path.Combine(Folder, Id & "_" & Doc("docfilename")), Parts(Id).ToArray())
        Doc("doclen") = CInt(Parts(Id).Length)
        Doc("doccreated") = Now
        Doc("finished") = True
        Parts.Remove(Id)
        Dim t As New DataTable("document")
        t.Columns.Add("docid", GetType(Integer))
        t.Columns.Add("doclen", GetType(Integer))
        t.Rows.Add(Id, Doc("doclen"))
        Return Status("ok", "", t)
    End Function

    ''' <summary>
    ''' Table 1: the company's last nDocs finished documents, newest first. Table 2: doccount, the
    ''' number uploaded on the day of the latest upload, and lastdate, the time of that upload.
    ''' </summary>
    Function LastDocs(ByVal CompanyRef As String, ByVal nDocs As Integer) As DataSet
        Dim Finished As List(Of DataRow) = Data.Tables("documents").Rows.Cast(Of DataRow) _
            .Where(Function(r) r("companyref") = CompanyRef AndAlso CBool(r("finished"))) _
            .OrderByDescending(Function(r) CDate(r("doccreated"))).ToList()
        Dim Docs As New DataTable("documents")
        Docs.Columns.Add("docid", GetType(Integer))
        Docs.Columns.Add("userref", GetType(String))
        Docs.Columns.Add("doccreated", GetType(DateTime)).DateTimeMode = DataSetDateTime.Unspecified
        Docs.Columns.Add("docfilename", GetType(String))
        Docs.Columns.Add("doclen", GetType(Integer))
        For Each r As DataRow In Finished.Take(nDocs)
            Docs.Rows.Add(r("docid"), r("userref"), r("doccreated"), r("docfilename"), r("doclen"))
        Next
        Dim Summary As New DataTable("summary")
        Summary.Columns.Add("doccount", GetType(Integer))
        Summary.Columns.Add("lastdate", GetType(DateTime)).DateTimeMode = DataSetDateTime.Unspecified
        If Finished.Count = 0 Then
            Summary.Rows.Add(0, DBNull.Value)
        Else
            Dim Last As Date = CDate(Finished(0)("doccreated"))
            Summary.Rows.Add(Finished.Where(Function(r) CDate(r("doccreated")).Date = Last.Date).Count(), Last)
        End If
        Return Status("ok", "", Docs, Summary)
    End Function

End Module
