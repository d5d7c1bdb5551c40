Imports BraleRo

''' <summary>The main window: file list, document type, upload, users, last documents, settings.</summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Finds the file deposited for ACME01 in the folder under DEPOSIT_DATA. A deposited name ends
    ''' with "_" plus the original name. Returns Nothing if there is no match, and SingleOrDefault
    ''' throws if there is more than one.
    ''' </summary>
    Private Shared Function Deposited(ByVal Name As String) As String
        Dim Folder As String = Path.Combine(Environment.GetEnvironmentVariable("DEPOSIT_DATA"), "ACME01")
        ' The company folder exists only after some upload has created it.
        If Not Directory.Exists(Folder) Then Return Nothing
        Return Directory.GetFiles(Folder).SingleOrDefault(Function(f) f.EndsWith("_" & Name))
    End Function

    <Fact>
    Public Sub FileListReadsTheUserBetweenTheMarkersAndItsStatus()
        ' Markers in the folder's own name give no file a user.
        Dim Folder As String = Directory.CreateDirectory(Path.Combine(NewFolder(), "Scans (ZZ99)")).FullName
        ' A fresh reference the server does not know yet, which gives status 2.
        Dim NewRef As String = UniqueRef()
        ' The cases are: a known user (status 1), an unknown reference (2), no marker, only an
        ' opening marker, only a closing marker, empty markers, and two marker pairs.
        For Each n As String In {"Smith (AB12) scan.pdf", "Jones (" & NewRef & ").pdf", "nouser.pdf", "Open (AB12.pdf",
                                 "AB12) closed.pdf", "Empty () x.pdf", "Two (AB12) and (CD34).pdf"}
            File.WriteAllText(Path.Combine(Folder, n), "x")
        Next
        ' A subfolder with a marked name and a marked file inside it checks that only top-level
        ' files are listed.
        Directory.CreateDirectory(Path.Combine(Folder, "Sub (AB12)"))
        File.WriteAllText(Path.Combine(Folder, "Sub (AB12)", "Inner (AB12).pdf"), "x")
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", Folder)

        Dim Shown As Dictionary(Of String, String) = Listed(m)
        ' Seven top-level files are listed; the subfolder and its file are not.
        Assert.Equal(7, Shown.Count)
        ' Listed gives "user|status": 1 for an existing user, 2 for a new one and 0 for a file
        ' with no user.
        Assert.Equal("AB12|1", Shown("Smith (AB12) scan.pdf"))
        Assert.Equal(NewRef & "|2", Shown("Jones (" & NewRef & ").pdf"))
        Assert.Equal("|0", Shown("nouser.pdf"))
        Assert.Equal("|0", Shown("Open (AB12.pdf"))
        Assert.Equal("|0", Shown("AB12) closed.pdf"))
        Assert.Equal("|0", Shown("Empty () x.pdf"))
        ' With two marker pairs, the user comes from the later pair.
        Assert.Equal("CD34|1", Shown("Two (AB12) and (CD34).pdf"))

        ' Hovering a status cell shows the hint for that row's status.
        Dim Titles As New Dictionary(Of String, String)
        ' For each row, the tooltip is requested at the centre of the status cell (integer halves
        ' of its rectangle) and its title is stored by file name.
        For i As Integer = 0 To m.gridFiles.Rows.Count - 1
            Dim Cell As Rectangle = m.gridFiles.GetCellDisplayRectangle(m.gridFiles.Columns("status").Index, i, False)
            Dim Info As DevExpress.Utils.ToolTipControlInfo = m.ToolTipController1.ShowFor(m.gridFiles, New Point(Cell.X + Cell.Width \ 2, Cell.Y + Cell.Height \ 2))
            Titles(CStr(m.gvFiles.GetDataRow(i)("filename"))) = Info.Title
        Next
        Assert.Equal("Normal Upload", Titles("Smith (AB12) scan.pdf"))
        Assert.Equal("New User + Upload", Titles("Jones (" & NewRef & ").pdf"))
        Assert.Equal("Won't be Uploaded", Titles("nouser.pdf"))

        ' A folder chosen or typed is listed and saved for the company.
        Dim Other As String = NewFolder()
        File.WriteAllText(Path.Combine(Other, "Other (CD34).pdf"), "x")
        ' Setting EditValue alone relists the grid, so only the new folder's file appears.
        m.txtFolder.EditValue = Other
        Assert.Equal({"Other (CD34).pdf"}, Listed(m).Keys)
        m.Close()
        Dim Saved As New clsPriroro
        Saved.LoadCompanies()
        ' After the window closes, a fresh load from disk holds the new folder for the company.
        Assert.Equal(Other, Saved.GetCurrcompany("ACME01")("lastfolder"))
    End Sub

    <Fact>
    Public Sub DocumentTypeListsTheServersTypesAndIsSaved()
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd")
        ' The entries keep the server's order, INV, PAY, P60, then "0none", each shown by its
        ' display text.
        Assert.Equal({"Invoice", "Payslip", "P60 Certificate", "Select a Document Type..."}, m.luDocType.Items.Cast(Of String))
        Assert.Equal("Select a Document Type...", m.luDocType.Text)
        ' Index 1 is Payslip, so PAY should be saved.
        m.luDocType.SelectedIndex = 1
        m.Close()
        Dim Saved As New clsPriroro
        Saved.LoadCompanies()
        ' The type's code is saved, not its display text.
        Assert.Equal("PAY", Saved.GetCurrcompany("ACME01")("lasttype"))
    End Sub

    <Fact>
    Public Sub UploadSendsEachFileCreatesNewUsersAndDeletesWhatWasSent()
        Dim Folder As String = NewFolder()
        Dim NewRef As String = UniqueRef()
        Dim Rnd As New Random
        ' Random bytes make the byte-for-byte check after depositing catch any lost or reordered
        ' data. The sizes are 70000 bytes and exactly 32768 bytes.
        Dim Big(69999) As Byte, Exact(32767) As Byte
        Rnd.NextBytes(Big)
        Rnd.NextBytes(Exact)
        ' The big file's user is AB12, taken from its markers; the new reference sits outside
        ' them. The exact file's user is the new reference, so it creates a user.
        Dim BigName As String = "Big (AB12) " & NewRef & ".pdf", ExactName As String = "Exact (" & NewRef & ").pdf"
        File.WriteAllBytes(Path.Combine(Folder, BigName), Big)
        File.WriteAllBytes(Path.Combine(Folder, ExactName), Exact)
        ' A file without markers should be warned about and left in place.
        File.WriteAllText(Path.Combine(Folder, "noref.pdf"), "x")
        ' The last type is INV, so the upload does not stop to ask for a type.
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", Folder, "INV")

        ' Three boxes appear in order: the no-user warning, the new-users warning and the
        ' completion message.
        Using r As New Robot(Robot.Answer("OK"), Robot.Answer("OK"), Robot.Answer("OK"))
            m.cmdUpload.PerformClick()
            Assert.Equal({"Some Files have no User Specified." & vbCrLf & "They will not be uploaded.",
                          "New Users have been found." & vbCrLf & "They will be created on Upload.",
                          "Documents uploaded"}, r.Messages)
        End Using
        Assert.Equal(Big, File.ReadAllBytes(Deposited(BigName)))
        Assert.Equal(Exact, File.ReadAllBytes(Deposited(ExactName)))
        ' Sent files are deleted from the folder and the list; only the file without a user
        ' remains.
        Assert.Equal({"noref.pdf"}, Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)))
        Assert.Equal({"noref.pdf"}, Listed(m).Keys)
        ' The upload created the new reference and added it to the Users table.
        Assert.NotNull(clsGlobals.PRIRORO.Users.Rows.Find(NewRef))
        ' The overall progress ends at 2, the number of files sent.
        Assert.Equal(2, m.progAll.EditValue)
        m.Close()
    End Sub

    <Fact>
    Public Sub UploadStopsWithoutATypeOrWhenAWarningIsCancelledOrTheServerRefuses()
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "noref.pdf"), "x")
        File.WriteAllText(Path.Combine(Folder, "New (" & UniqueRef() & ").pdf"), "x")
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", Folder)
        ' The seven answers map to four clicks. With no type: 1 message. After Cancel on the
        ' no-user warning: 1. After OK, then Cancel on new users: 2. With OLD: OK, OK, then the
        ' server refusal: 3. That gives 1 + 1 + 2 + 3 = 7.
        Using r As New Robot(Robot.Answer("OK"), Robot.Answer("Cancel"), Robot.Answer("OK"), Robot.Answer("Cancel"),
                             Robot.Answer("OK"), Robot.Answer("OK"), Robot.Answer("OK"))
            m.cmdUpload.PerformClick()
            m.luDocType.EditValue = "INV"
            m.cmdUpload.PerformClick()
            m.cmdUpload.PerformClick()
            ' A saved type the server no longer takes: the server's refusal is shown and the file kept.
            m.luDocType.EditValue = "OLD"
            m.cmdUpload.PerformClick()
            Assert.Equal(7, r.Messages.Count)
            Assert.Equal("Please Select a DocType", r.Messages(0))
            Assert.StartsWith("New Users", r.Messages(3))
            Assert.Equal("Unknown Document Type OLD", r.Messages(6))
        End Using
        ' No attempt sent anything, so both files remain.
        Assert.Equal(2, Directory.GetFiles(Folder).Length)

        ' A folder that lists nothing sends nothing, not the files of the folder shown before.
        m.luDocType.EditValue = "INV"
        ' A missing folder lists no files.
        m.txtFolder.EditValue = Path.Combine(Folder, "missing")
        Using r As New Robot(Robot.Answer("OK"), Robot.Answer("OK"), Robot.Answer("OK"))
            m.cmdUpload.PerformClick()
            ' No box at all appears, so the rows shown for the previous folder are not reused.
            Assert.Empty(r.Messages)
        End Using
        Assert.Equal(2, Directory.GetFiles(Folder).Length)
        m.Close()
    End Sub

    <Fact>
    Public Sub CancelDuringUploadStopsAndLeavesTheFile()
        Dim Folder As String = NewFolder()
        Dim Name As String = "Large (AB12) " & UniqueRef() & ".pdf"
        ' 16 MiB of zeros makes the upload last long enough for the cancel step to fire mid-file.
        File.WriteAllBytes(Path.Combine(Folder, Name), New Byte(16 * 1024 * 1024 - 1) {})
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", Folder, "INV")
        ' The first step polls until the file progress bar is visible and above zero, then presses
        ' Cancel. The second step answers the resulting box.
        Using r As New Robot(Function(rb)
                                 If Not m.progFile.Visible OrElse CInt(m.progFile.EditValue) = 0 Then Return False
                                 m.cmdCancel.PerformClick()
                                 Return True
                             End Function, Robot.Answer("OK"))
            m.cmdUpload.PerformClick()
            Assert.Equal({"Cancelled Upload"}, r.Messages)
        End Using
        ' A cancelled upload keeps the source file and deposits nothing under its name.
        Assert.True(File.Exists(Path.Combine(Folder, Name)))
        Assert.Null(Deposited(Name))
        m.Close()
    End Sub

    <Fact>
    Public Sub UsersAreShownNewestFirstExportedAndPrinted()
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", NewFolder())
        Dim Csv As String = Path.Combine(NewFolder(), "users.csv")
        Dim First As String = Nothing, Header As List(Of String) = Nothing
        ' The steps are: read the first row and export, type the CSV path into the save dialog,
        ' confirm, print, capture the preview header and close it, then close the list.
        Using r As New Robot(
                Robot.OnForm(Of frmShowUsers)(Sub(f)
                                                  First = CStr(f.gvUsers.GetDataRow(0)("userref"))
                                                  ClickLater(f.cmdExportCSV)
                                              End Sub),
                Robot.SaveAs(Csv), Robot.Answer("OK"),
                Robot.OnForm(Of frmShowUsers)(Sub(f) ClickLater(f.cmdPrint)),
                Robot.OnForm(Of DevExpress.XtraPrinting.PrintPreviewRibbonFormEx)(Sub(f)
                                                                                     Header = f.PrintingSystem.Pages(0).Header
                                                                                     f.Close()
                                                                                 End Sub),
                Robot.OnForm(Of frmShowUsers)(Sub(f) ClickLater(f.cmdCancel)))
            m.cmdShowUsers.PerformClick()
            Assert.True(r.Finished)
        End Using
        Dim Users As DataTable = clsGlobals.PRIRORO.Users
        ' The first grid row must be the user with the latest creation date.
        Assert.Equal(Users.Rows.Cast(Of DataRow).OrderByDescending(Function(u) CDate(u("usercreatedate"))).First()("userref"), First)
        Dim Lines As String() = File.ReadAllLines(Csv)
        Assert.Equal("""userref"",""userpin"",""datecreated""", Lines(0))
        ' The file has one line per user plus the quoted header line.
        Assert.Equal(Users.Rows.Count + 1, Lines.Length)
        ' The text fields are quoted and the date is not.
        Assert.Contains("""AB12"",""4821"",10/01/2026", Lines)
        ' The header's first entry is skipped. The rest give the page count, the company display
        ' name and the title.
        Assert.Equal({"Page 1 of 1", "Acme Scanning Ltd [ACME01]", "User List"}, Header.Skip(1))
        m.Close()
    End Sub

    <Fact>
    Public Sub LastDocumentsAreShownNewestFirstAndPrinted()
        Dim m As frmMain = OpenMain("BETA02", "beta-pass", "Beta Records")
        ' This company has uploads, so the button is enabled.
        Assert.True(m.cmdShowLastDocs.Enabled)
        Dim Row As String() = Nothing, Header As List(Of String) = Nothing
        Using r As New Robot(
                Robot.OnForm(Of frmShowLastDocs)(Sub(f)
                                                     Row = f.gridDocs.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)).ToArray()
                                                     ClickLater(f.cmdPrint)
                                                 End Sub),
                Robot.OnForm(Of DevExpress.XtraPrinting.PrintPreviewRibbonFormEx)(Sub(f)
                                                                                     Header = f.PrintingSystem.Pages(0).Header
                                                                                     f.Close()
                                                                                 End Sub),
                Robot.OnForm(Of frmShowLastDocs)(Sub(f) ClickLater(f.cmdCancel)))
            m.cmdShowLastDocs.PerformClick()
            Assert.True(r.Finished)
        End Using
        ' The first row is the newest upload: its formatted time, file name and size in bytes.
        Assert.Equal({"30Nov26 10:16", "P60 (ZX90).pdf", "9216"}, Row)
        Assert.Contains("Last Documents", Header)
        m.Close()
    End Sub

    <Fact>
    Public Sub SettingsAreSavedWithFallbacksAndUsedByTheNextList()
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "Smith [AB12].pdf"), "x")
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd", Folder)
        ' The default markers are parentheses, so square brackets give this file no user.
        Assert.Equal("|0", Listed(m)("Smith [AB12].pdf"))
        Dim Locked As Boolean
        Using r As New Robot(
                Robot.OnForm(Of frmSettings)(Sub(f)
                                                 ' The partner ID box starts locked. A double-click
                                                 ' on its label unlocks it, and reflection is needed
                                                 ' because OnDoubleClick is protected.
                                                 Locked = Not f.txtPartnerID.Enabled
                                                 GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lblPartnerID, {EventArgs.Empty})
                                                 f.txtPartnerID.Text = "77"
                                                 f.txtLeadIns.Text = "["
                                                 f.txtLeadOuts.Text = "]"
                                                 ClickLater(f.cmdOK)
                                             End Sub))
            m.cmdSettings.PerformClick()
        End Using
        Assert.True(Locked)
        ' Relisting uses the new markers, so the brackets now find AB12.
        m.cmdShowFiles.PerformClick()
        Assert.Equal("AB12|1", Listed(m)("Smith [AB12].pdf"))

        ' Cancel discards the typed "{", so LeadIns stays "[".
        Using r As New Robot(Robot.OnForm(Of frmSettings)(Sub(f)
                                                               f.txtLeadIns.Text = "{"
                                                               ClickLater(f.cmdCancel)
                                                           End Sub))
            m.cmdSettings.PerformClick()
        End Using
        Assert.Equal("[", clsGlobals.PRIRORO.LeadIns)

        Using r As New Robot(Robot.OnForm(Of frmSettings)(Sub(f)
                                                               f.txtLeadIns.Text = ""
                                                               f.txtLeadOuts.Text = ""
                                                               ClickLater(f.cmdOK)
                                                           End Sub))
            m.cmdSettings.PerformClick()
        End Using
        m.Close()
        Dim Saved As New clsPriroro
        Saved.LoadSettings()
        ' Empty markers are saved as the parentheses fallback, and the partner ID stays 77.
        Assert.Equal({"77", "(", ")"}, {Saved.PartnerID, Saved.LeadIns, Saved.LeadOuts})

        ' A saved file without markers falls back to the brackets.
        File.WriteAllText(SettingsFile("BraleRo.config"), "<DocumentElement><config><partnerid>5</partnerid></config></DocumentElement>")
        ' The preset "<" and ">" show that LoadSettings replaces the markers with parentheses when
        ' the file has none, rather than keeping the earlier values.
        Saved = New clsPriroro With {.LeadIns = "<", .LeadOuts = ">"}
        Saved.LoadSettings()
        Assert.Equal({"5", "(", ")"}, {Saved.PartnerID, Saved.LeadIns, Saved.LeadOuts})
    End Sub

    <Fact>
    Public Sub RestoreDefaultsAsksThenDeletesTheSettingsAndCloses()
        Dim m As frmMain = OpenMain("ACME01", "acme-pass", "Acme Scanning Ltd")
        ' Both settings files are made to exist before Restore Defaults runs.
        clsGlobals.PRIRORO.SaveSettings()
        Dim KeptAfterNo As Boolean
        ' The steps are: press remove, answer No, check that both files survive, press remove
        ' again, answer Yes. The box answered Yes is Messages(1).
        Using r As New Robot(
                Robot.OnForm(Of frmSettings)(Sub(f) ClickLater(f.cmdRemoveCompanies)),
                Robot.Answer("No"),
                Robot.OnForm(Of frmSettings)(Sub(f)
                                                 KeptAfterNo = File.Exists(SettingsFile("BraleRo.settings")) AndAlso File.Exists(SettingsFile("BraleRo.config"))
                                                 ClickLater(f.cmdRemoveCompanies)
                                             End Sub),
                Robot.Answer("Yes"))
            m.cmdSettings.PerformClick()
            Assert.StartsWith("This will remove ALL companies", r.Messages(1))
        End Using
        Assert.True(KeptAfterNo)
        Assert.False(File.Exists(SettingsFile("BraleRo.settings")))
        Assert.False(File.Exists(SettingsFile("BraleRo.config")))
        ' Confirming the removal also closes and disposes the main window.
        Assert.True(m.IsDisposed)
    End Sub

End Class
