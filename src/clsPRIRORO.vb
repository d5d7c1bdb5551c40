' Keeps one company's session state and takes it through scanning a folder, matching files to
' users, uploading them in chunks, and saving local settings. GetFiles fetches the company's users
' and builds the Files table with the user tag cut from each file name. SetStatus then marks each
' row 0 (no tag), 1 (known user) or 2 (unknown user). CheckForNewUsers, AllUsersValid and
' UploadFiles read those codes, so GetFiles must run first. Most service calls pass CompanyRef and
' CompanyPassword, which must be set beforehand, and each reply is wrapped in clsReturn, with data
' tables starting at index 1 after the status table. Companies, delimiter sets and the partner ID
' are kept in XML files under the local settings folder.
Option Compare Text

Imports System.IO

Public Class clsPriroro

    ''' <summary>
    ''' Bytes sent per SaveDocChunk call; UploadFile splits each file into full chunks of this size
    ''' plus one shorter remainder.
    ''' </summary>
    Dim CHUNKSIZE As Integer = 32768

    ''' <summary>
    ''' Service proxies: PriroroMaster supplies the document type list, and Priroro handles company,
    ''' user and document calls.
    ''' </summary>
    Public PriroroMaster As New edocmasterservice.priroRoMaster
    Public Priroro As New edocservice.priroRo

    ''' <summary>
    ''' Filled by GetUsers with userref as primary key, so SetStatus can look tags up with
    ''' Rows.Find.
    ''' </summary>
    Public Users As DataTable
    Public DocTypes As DataTable

    Public LastDocs As DataTable
    Public LastUploadString As String

    Public MPW As String 'Master Password

    Public CompanyRef As String
    Public CompanyPassword As String
    Public CompanyName As String

    ''' <summary>
    ''' Rebuilt by each GetFiles call; status is 0 for no user tag, 1 for a known user, and 2 for a
    ''' user to be created before upload.
    ''' </summary>
    Public Files As DataTable

    ''' <summary>
    ''' Read between chunks and between files; nothing in this class clears it, so it stays set
    ''' until other code resets it.
    ''' </summary>
    Public CancelUpload As Boolean


    Public Companies As DataTable

    Public PartnerID As String
    ''' <summary>
    ''' Each character in these strings is an alternative delimiter around the user reference in a
    ''' file name, tried in order; the string is not matched as a whole.
    ''' </summary>
    Public LeadIns As String = "("
    Public LeadOuts As String = ")"

    ''' <summary>
    ''' Returns Nothing, leaving Files as it was, if the user list cannot be fetched or the folder
    ''' is blank or missing; only files directly inside the folder are listed.
    ''' </summary>
    Public Function GetFiles(ByVal Path As String) As DataTable
        'Gets the DataTable of files in the specified path
        If Not GetUsers() Then Return Nothing
        If Path = "" Then Return Nothing
        If Not IO.Directory.Exists(Path) Then Return Nothing
        Dim User As String
        ' A new table each call, so rows from an earlier folder never carry over.
        Files = New DataTable
        Files.Columns.Add("filename", GetType(String))
        Files.Columns.Add("fullpath", GetType(String))
        Files.Columns.Add("user", GetType(String))
        Files.Columns.Add("upload", GetType(Int32))
        Files.Columns.Add("newuser", GetType(Int32))
        Files.Columns.Add("status", GetType(Int32))
        'Get Files
        For Each fName As String In My.Computer.FileSystem.GetFiles(Path)
            Dim Row As DataRow = Files.NewRow
            Row("fullpath") = fName
            Row("filename") = IO.Path.GetFileName(fName)
            User = GetUser(Row("filename"))
            Row("user") = User
            Row("newuser") = 0
            ' A file with no tag gets upload 0 and later status 0, which makes AllUsersValid
            ' report False.
            If User = "" Then
                Row("upload") = 0
            Else
                Row("upload") = 1
            End If
            Files.Rows.Add(Row)
        Next
        ' Must come after GetUsers and the loop, since it checks every row's user against the
        ' Users key.
        SetStatus()
        Return Files
    End Function

    ''' <summary>
    ''' Takes the first lead-in from the left and the last lead-out from the right, so
    ''' "a(b)c(d).txt" gives "b)c(d".
    ''' </summary>
    Private Function GetUser1(ByVal Filename As String) As String
        Dim pos1 As Int32
        Dim pos2 As Int32
        Dim trys As String = Me.LeadIns
        Dim tryE As String = Me.LeadOuts

        For Each c As Char In trys
            pos1 = Filename.IndexOf(c)
            If pos1 > -1 Then Exit For
        Next
        If pos1 < 0 Then Return ""

        For Each c As Char In tryE
            pos2 = Filename.LastIndexOf(c)
            If pos2 > -1 Then Exit For
        Next
        If pos2 < 0 Then Return ""

        If pos1 < 0 Then Return ""
        If pos2 <= pos1 Then Return ""
        Return Filename.Substring(pos1 + 1, pos2 - (pos1 + 1))
    End Function

    ''' <summary>
    ''' Works from the right: finds the lead-out, then the nearest lead-in before it, so the tag is
    ''' the last bracketed part. For "Scan (U01).pdf", pos2 is 9, pos1 is 5, and Substring(6, 3)
    ''' gives "U01"; "x(a)(b).pdf" gives "b".
    ''' </summary>
    Private Function GetUser(ByVal Filename As String) As String
        Dim pos1 As Int32
        Dim pos2 As Int32
        Dim trys As String = Me.LeadIns
        Dim tryE As String = Me.LeadOuts

        ' LeadOuts is tried in order, and the first character present wins, even if another one
        ' occurs further right. Only the file name is passed here, so a folder name never counts.
        For Each c As Char In tryE
            pos2 = Filename.LastIndexOf(c)
            If pos2 > -1 Then Exit For
        Next
        If pos2 < 0 Then Return ""

        For Each c As Char In trys
            ' Searching back from pos2 - 1 keeps the lead-in left of the lead-out; "a().pdf"
            ' yields an empty tag and so status 0.
            pos1 = Filename.LastIndexOf(c, pos2 - 1)
            If pos1 > -1 Then Exit For
        Next
        If pos1 < 0 Then Return ""

        If pos2 <= pos1 Then Return ""
        Return Filename.Substring(pos1 + 1, pos2 - (pos1 + 1))
    End Function

    ''' <summary>
    ''' On failure, shows the service error and returns False; on success, replaces Users with table
    ''' 1 of the reply.
    ''' </summary>
    Private Function GetUsers() As Boolean
        'Get list of valid users for comparison with file names
        Dim Ret As clsReturn
        Dim cols(0) As DataColumn

        Ret = New clsReturn(Me.Priroro.GetUsers(Me.CompanyRef, Me.CompanyPassword))
        If Not Ret.Success Then
            MsgBox(Ret.ErrMsg)
            Return False
        End If
        ' Table 0 of each reply is the status table read by clsReturn, so the user rows are in
        ' table 1.
        Users = Ret.DS.Tables(1)
        cols(0) = Users.Columns("userref")
        Users.PrimaryKey = cols
        Return True
    End Function

    ''' <summary>
    ''' Sets every row's status again from scratch, using the current Files and Users tables, both
    ''' of which must be loaded.
    ''' </summary>
    Public Sub SetStatus()
        'Sets the status of each file
        Dim NewUsers As Boolean = False
        For Each r As DataRow In Files.Rows
            If r("user") = "" Then
                r("status") = 0
            ElseIf Users.Rows.Find(r("user")) Is Nothing Then
                r("status") = 2
            Else
                r("status") = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' True if at least one file names a user the server does not have yet.
    ''' </summary>
    Public Function CheckForNewUsers() As Boolean
        For Each r As DataRow In Files.Rows
            If r("status") = 2 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' False as soon as one file has no user tag; an empty Files table counts as all valid.
    ''' </summary>
    Public Function AllUsersValid() As Boolean
        For Each r As DataRow In Files.Rows
            If r("status") = 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The overall bar counts every file with status 1 or 2. For each file, the user is created
    ''' first, then the file is uploaded, then deleted once the server has taken all of it.
    ''' </summary>
    Public Function UploadFiles(ByVal DocType As String, ByVal progFile As DevExpress.XtraEditors.ProgressBarControl, _
                                ByVal lblFile As DevExpress.XtraEditors.LabelControl, _
                                ByVal progAll As DevExpress.XtraEditors.ProgressBarControl, _
                                ByVal lblAll As DevExpress.XtraEditors.LabelControl) As Boolean

        'Uploads all files to specified user
        Dim NumToUpload As Int32 = 0
        ' Counts the status 1 and 2 rows, so the overall bar reaches its maximum after the last
        ' file that is uploaded.
        For Each r As DataRow In Files.Rows
            If r("status") <> 0 Then NumToUpload += 1
        Next
        progAll.Properties.Minimum = 0
        progAll.Properties.Maximum = NumToUpload
        For Each r As DataRow In Files.Rows
            If r("status") = 0 Then Continue For
            If r("status") = 2 Then
                ' The user is created with only its reference; the other three values are passed
                ' blank.
                Me.Priroro.CreateUser(Me.CompanyRef, Me.CompanyPassword, r("user"), "", "", "")
            End If
            If r("status") > 0 Then
                lblFile.Text = "Uploading " & r("fullpath")
                ' A file the server refused stops the run, after UploadFile has shown the server's message.
                If Not UploadFile(r("fullpath"), r("user"), DocType, progFile) AndAlso Not CancelUpload Then Return False
                ' The source file is removed only after UploadFile succeeded; if it failed because
                ' of a cancel, the file is kept and the cancel check below ends the run.
                If Not CancelUpload Then My.Computer.FileSystem.DeleteFile(r("fullpath"))
            End If
            progAll.Increment(1)
            ' Lets pending UI events run, so a handler can set CancelUpload between files.
            Application.DoEvents()
            If CancelUpload Then
                MsgBox("Cancelled Upload")
                Return False
            End If
        Next
        MsgBox("Documents uploaded")
        Return True
    End Function


    ''' <summary>
    ''' Opens the file exclusively, asks the server for a document ID, sends the file chunk by
    ''' chunk, then calls FinishDocument, returning False at the first step that fails or on cancel.
    ''' For 100000 bytes, NumChunks is 3 (98304 bytes) and LastSize is 1696; a file of exactly 65536
    ''' bytes gives two chunks and no remainder.
    ''' </summary>
    Private Function UploadFile(ByVal FullPath As String, ByVal UserRef As String, ByVal DocType As String, _
                                ByVal Progbar As DevExpress.XtraEditors.ProgressBarControl) As Boolean
        'Uploads (and deletes if successful) a single file
        Dim Ret As clsReturn
        Dim fInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(FullPath)
        Dim fileSize As Integer = fInfo.Length
        Dim NumChunks As Integer = fileSize \ CHUNKSIZE
        Dim LastSize As Integer = fileSize - (NumChunks * CHUNKSIZE)

        ' FileShare.None keeps other processes from opening the file until it is closed below or
        ' on an early return.
        Dim fStream As New FileStream(FullPath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)
        Dim reader As New BinaryReader(fStream)

        Ret = New clsReturn(Me.Priroro.CreateDocument(Me.CompanyRef, Me.CompanyPassword, UserRef, DocType, FullPath))
        If Not Ret.Success Then
            MsgBox(Ret.ErrMsg)
            reader.Close()
            fStream.Close()
            fStream.Dispose()
            Return False
        End If

        ' The new document's ID comes from table 1; each chunk and FinishDocument refer to it.
        Dim DocID As Integer = Ret.DS.Tables(1).Rows(0)("docid")

        Progbar.Properties.Minimum = 0
        ' The bar is measured in bytes, and each full chunk adds CHUNKSIZE.
        Progbar.Properties.Maximum = fileSize
        Progbar.EditValue = 0

        Dim b(CHUNKSIZE - 1) As Byte
        For i As Integer = 1 To NumChunks
            ' Each chunk is read at an explicit offset of (i - 1) * CHUNKSIZE, so chunk 2 starts
            ' at byte 32768.
            fStream.Seek((i - 1) * CHUNKSIZE, SeekOrigin.Begin)
            reader.Read(b, 0, CHUNKSIZE)
            Ret = New clsReturn(Me.Priroro.SaveDocChunk(Me.CompanyRef, Me.CompanyPassword, UserRef, DocType, FullPath, CStr(DocID), b))
            Progbar.EditValue += CHUNKSIZE
            Application.DoEvents()
            Application.DoEvents()
            ' A cancel or a refused chunk returns here, skipping the last partial chunk and
            ' FinishDocument.
            If CancelUpload OrElse Not Ret.Success Then
                If Not Ret.Success Then MsgBox(Ret.ErrMsg)
                reader.Close()
                fStream.Close()
                fStream.Dispose()
                Return False
            End If
        Next
        ' An empty file sends no chunks and goes straight to FinishDocument, with the
        ' CreateDocument result still in Ret.
        If LastSize > 0 Then
            ' The buffer is cut to exactly the remainder, so the last call sends no leftover bytes
            ' from the previous chunk.
            ReDim b(LastSize - 1)
            fStream.Seek(NumChunks * CHUNKSIZE, SeekOrigin.Begin)
            reader.Read(b, 0, LastSize)
            Ret = New clsReturn(Me.Priroro.SaveDocChunk(Me.CompanyRef, Me.CompanyPassword, UserRef, DocType, FullPath, CStr(DocID), b))
        End If

        ' A refused last chunk skips FinishDocument.
        If Ret.Success Then Ret = New clsReturn(Me.Priroro.FinishDocument(Me.CompanyRef, Me.CompanyPassword, UserRef, CStr(DocID)))

        reader.Close()
        fStream.Close()
        fStream.Dispose()
        ' Briefly shows the bar full, then resets it for the next file.
        Progbar.EditValue = Progbar.Properties.Maximum
        Application.DoEvents()
        Progbar.EditValue = 0

        If Not Ret.Success Then MsgBox(Ret.ErrMsg)
        Return Ret.Success
    End Function

    ''' <summary>
    ''' Changes only the in-memory Companies row; SaveCompanies writes it to disk.
    ''' </summary>
    Public Sub SavePassRemember(ByVal PassRemember As Int32)
        Dim Comp As DataRow = GetCurrcompany(Me.CompanyRef)
        Comp.Item("rememberpassword") = PassRemember
    End Sub

    ''' <summary>
    ''' Scans the rows in order and returns the first whose ref matches, case-insensitively under
    ''' Option Compare Text, or Nothing if none does.
    ''' </summary>
    Public Function GetCurrcompany(ByVal CompRef As String) As DataRow
        For Each dr As DataRow In Companies.Rows
            If dr.Item("ref") = CompRef Then
                Return dr
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the company details table, or Nothing after showing the service error.
    ''' </summary>
    Public Function GetCompany(ByVal CompanyRef As String, ByVal CompanyPassword As String) As DataTable
        Dim Ret As clsReturn
        Ret = New clsReturn(Me.Priroro.GetCompanyDetails(CompanyRef, CompanyPassword))
        If Not Ret.Success Then
            MsgBox(Ret.ErrMsg, MsgBoxStyle.Exclamation, "Error")
            Return Nothing
        End If
        Return Ret.DS.Tables(1)
    End Function

    ''' <summary>
    ''' Table 2 of the reply is a one-row summary with doccount and lastdate, and table 1 holds the
    ''' document rows; on failure, LastDocs and LastUploadString keep their old values.
    ''' </summary>
    Public Sub GetCompanyLastUploads()
        Dim Summary As DataTable
        Dim Ret As clsReturn
        Ret = New clsReturn(Me.Priroro.CompanyGetLastDocsUploaded(Me.CompanyRef, Me.CompanyPassword, 500))
        If Not Ret.Success Then
            MsgBox(Ret.ErrMsg, MsgBoxStyle.Exclamation, "Error Retrieving Last Uploads")
            Return
        End If
        Summary = Ret.DS.Tables(2)
        If Summary.Rows(0)("doccount") = 0 Then
            Me.LastDocs = Nothing
            Me.LastUploadString = "No Documents Uploaded"
            Return
        End If
        Me.LastDocs = Ret.DS.Tables(1)
        ' The count picks the wording: 1 gives "1 document uploaded on ...", and 3 gives "3
        ' documents uploaded on ...", with the date as two-digit day, short month name and
        ' two-digit year.
        If Summary.Rows(0)("doccount") = 1 Then
            Me.LastUploadString = "1 document uploaded on " & Format(Summary.Rows(0)("lastdate"), "ddMMMyy")
            Return
        End If
        Me.LastUploadString = Summary.Rows(0)("doccount") & " documents uploaded on " & _
                                    Format(Summary.Rows(0)("lastdate"), "ddMMMyy")
    End Sub

    ''' <summary>
    ''' Columns are declared before ReadXml so loaded values keep their types; a missing settings
    ''' file leaves an empty table.
    ''' </summary>
    Public Sub LoadCompanies()
        Companies = New DataTable
        Companies.Columns.Add("ref", GetType(String))
        Companies.Columns.Add("name", GetType(String))
        Companies.Columns.Add("nameref", GetType(String))
        Companies.Columns.Add("lasttype", GetType(String))
        Companies.Columns.Add("lastfolder", GetType(String))
        Companies.Columns.Add("password", GetType(String))
        Companies.Columns.Add("rememberpassword", GetType(Int32))
        Companies.TableName = "Companies"

        Dim FullPath As String = SettingsPath("BraleRo.settings")

        If Not IO.File.Exists(FullPath) Then Return
        Try
            Companies.ReadXml(FullPath)
            For Each dr As DataRow In Companies.Rows
                ' nameref is a display value rebuilt on each load; name "Alpha" with ref "A1"
                ' gives "Alpha [A1]".
                dr.Item("nameref") = dr.Item("name") & " [" & dr.Item("ref") & "]"
            Next
        Catch ex As Exception
            ' Any read or parse error only beeps; Companies keeps its columns, so later calls
            ' still work.
            Beep()
        End Try
    End Sub

    Public Sub SaveCompanies()
        Dim FullPath As String = SettingsPath("BraleRo.settings")
        ' WriteXml needs a table name, and this one matches what LoadCompanies sets, so the file
        ' reads back into the same table.
        Companies.TableName = "Companies"
        Companies.WriteXml(FullPath)
    End Sub

    Public Function DeleteCompanies() As Boolean
        ' DefaultButton2 makes No the default answer. The method does not exit the program itself;
        ' True tells the caller that neither settings file remains.
        If MsgBox("This will remove ALL companies and restore settings to default." & vbCrLf & "Then it will exit the program." & vbCrLf & vbCrLf & "Are you sure you want to do this?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Exclamation, "Restore Defaults") = MsgBoxResult.No Then Return False
        Dim FullPath As String = SettingsPath("BraleRo.settings")
        If My.Computer.FileSystem.FileExists(FullPath) Then My.Computer.FileSystem.DeleteFile(FullPath)
        FullPath = SettingsPath("BraleRo.config")
        If My.Computer.FileSystem.FileExists(FullPath) Then My.Computer.FileSystem.DeleteFile(FullPath)
        Return True
    End Function

    ''' <summary>
    ''' Writes a one-row config table holding the partner ID and both delimiter sets.
    ''' </summary>
    Public Sub SaveSettings()
        Dim GlobalSettings As New DataTable
        Dim FullPath As String = SettingsPath("BraleRo.config")
        GlobalSettings.Columns.Add("partnerid", GetType(String))
        GlobalSettings.Columns.Add("leadins", GetType(String))
        GlobalSettings.Columns.Add("leadouts", GetType(String))
        Dim dr As DataRow = GlobalSettings.NewRow
        dr.Item("partnerid") = Me.PartnerID
        dr.Item("leadins") = Me.LeadIns
        dr.Item("leadouts") = Me.LeadOuts
        GlobalSettings.Rows.Add(dr)
        GlobalSettings.TableName = "config"
        GlobalSettings.WriteXml(FullPath)
    End Sub

    Public Sub LoadSettings()
        Dim GlobalSettings As New DataTable
        Dim FullPath As String = SettingsPath("BraleRo.config")
        GlobalSettings.Columns.Add("partnerid", GetType(String))
        GlobalSettings.Columns.Add("leadins", GetType(String))
        GlobalSettings.Columns.Add("leadouts", GetType(String))
        GlobalSettings.TableName = "config"

        ' Without a config file, the partner ID comes from Branding and the delimiters keep their
        ' current values.
        If Not IO.File.Exists(FullPath) Then
            Me.PartnerID = Branding.Branding.GetPartnerID
            Return
        End If
        GlobalSettings.ReadXml(FullPath)
        ' Only the first row is read, matching the single row that SaveSettings writes.
        With GlobalSettings.Rows(0)
            Me.PartnerID = .Item("partnerid")
            ' "(" and ")" are also the defaults when a saved file lacks the value.
            If DBNull.Value.Equals(.Item("leadins")) Then
                Me.LeadIns = "("
            Else
                Me.LeadIns = .Item("leadins")
            End If
            If DBNull.Value.Equals(.Item("leadouts")) Then
                Me.LeadOuts = ")"
            Else
                Me.LeadOuts = .Item("leadouts")
            End If
        End With
    End Sub

    ''' <summary>
    ''' All settings files live under the user's local application data in an PRIRORO folder, which is
    ''' created on demand.
    ''' </summary>
    Private Function SettingsPath(ByVal FileName As String) As String
        Dim FullPath, LDocPath As String
        Dim BasePath As String
        BasePath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        LDocPath = IO.Path.Combine(BasePath, "PRIRORO")
        If Not IO.Directory.Exists(LDocPath) Then IO.Directory.CreateDirectory(LDocPath)
        FullPath = IO.Path.Combine(LDocPath, FileName)
        Return FullPath
    End Function

    ''' <summary>
    ''' Fetches the document type list from the master service, passing a random multiple of 17
    ''' between 0 and 16983, then adds a placeholder row.
    ''' </summary>
    Public Sub GetDocTypes()
        'Get list of document types
        Dim DocTypeList As DataTable
        Dim r As New Random
        Dim rndVal As Int32
        rndVal = r.Next(1000) * 17
        Dim RetMaster As New clsReturn(Me.PriroroMaster.GetDocTypeList(CStr(rndVal)))
        If Not RetMaster.Success Then
            MsgBox(RetMaster.ErrMsg)
            Return
        End If
        DocTypeList = RetMaster.DS.Tables(1)
        Dim r1 As DataRow = DocTypeList.NewRow
        ' The placeholder has ID -1 and prompt text, so a caller can tell when no real type was
        ' chosen.
        r1("doctypeid") = -1
        r1("doctyperef") = "0none"
        r1("doctypedesc") = "Select a Document Type..."
        DocTypeList.Rows.Add(r1)
        Me.DocTypes = DocTypeList
    End Sub

End Class
