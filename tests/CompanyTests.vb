Imports BraleRo

''' <summary>Start, the company list, New, Retrieve, sign-in, change company and exit.</summary>
Public Class CompanyTests

    <Fact>
    Public Sub StartShowsTheSavedCompaniesSortedByName()
        ' FreshStart deletes both settings files and reruns the splash, so the company table
        ' starts empty. The two rows are then added out of name order, which lets the sort be
        ' checked.
        Dim p As clsPriroro = FreshStart()
        p.Companies.Rows.Add("BETA02", "Beta Records", "", "0none", "", "", 0)
        p.Companies.Rows.Add("ACME01", "Acme Scanning Ltd", "", "0none", "", "", 0)
        p.SaveCompanies()
        ' Clearing the global program object and the splash flag makes the application run below
        ' build everything again from the saved file, as a real start would.
        clsGlobals.PRIRORO = Nothing
        clsGlobals.SplashDone = False
        Dim Shown As String() = Nothing
        Dim OkEnabled As Boolean
        ' The only step waits until the company list is visible and bound. It then records each
        ' item's display text and the OK state, and closes the form so that Run can return.
        Using r As New Robot(Function(rb)
                                 Dim f As frmCompanies = Visible(Of frmCompanies)()
                                 If f Is Nothing OrElse f.lbCompanies.DataSource Is Nothing Then Return False
                                 Shown = f.lbCompanies.Items.Cast(Of Object).Select(Function(v) f.lbCompanies.GetItemText(v)).ToArray()
                                 OkEnabled = f.cmdOK.Enabled
                                 f.Close()
                                 Return True
                             End Function)
            ' Run blocks inside the message loop. Only the robot's timer step closing the list
            ' lets this line finish.
            Call New Global.BraleRo.My.MyApplication().Run(New String() {})
        End Using
        ' Items show as "name [ref]" sorted by name, so the row added second is listed first.
        Assert.Equal({"Acme Scanning Ltd [ACME01]", "Beta Records [BETA02]"}, Shown)
        Assert.True(OkEnabled)
        ' Starting the application also loads the document types: three from the server plus the
        ' "0none" entry, as ServiceTests checks.
        Assert.Equal(4, clsGlobals.PRIRORO.DocTypes.Rows.Count)

        ' After a second fresh start no company is saved, so a new list must open with OK
        ' disabled.
        FreshStart()
        Dim Empty As New frmCompanies
        Empty.Show()
        Assert.False(Empty.cmdOK.Enabled)
        Empty.Close()
    End Sub

    <Fact>
    Public Sub RetrieveAddsAKnownCompanyAndKeepsOutAWrongPassword()
        Dim p As clsPriroro = FreshStart()
        Dim f As New frmCompanies
        f.Show()
        ' The steps run in order. The first attempt uses a wrong password, its error box is
        ' answered, and then the dialog shown again gets the right password. The reference is
        ' typed in lower case.
        Using r As New Robot(
                Robot.OnForm(Of frmSetCompany)(Sub(d)
                        d.txtCompRef.Text = "acme01"
                        d.txtPassword.Text = "wrong"
                        ClickLater(d.cmdOK)
                    End Sub),
                Robot.Answer("OK"),
                Robot.OnForm(Of frmSetCompany)(Sub(d)
                        d.txtPassword.Text = "acme-pass"
                        ClickLater(d.cmdOK)
                    End Sub))
            ' PerformClick does not return until the dialogs close; the robot's timer drives them
            ' meanwhile.
            f.cmdRetrieve.PerformClick()
            Assert.True(r.Finished)
            ' The good second attempt shows no box, so only the refusal is recorded.
            Assert.Equal({"Invalid Company Reference or Password"}, r.Messages)
        End Using
        Assert.True(f.Visible)
        ' The list shows the name the server returned, with the reference as the user typed it.
        Assert.Equal("Acme Scanning Ltd [acme01]", f.lbCompanies.Text)

        ' Retrieved again, the company is updated in place, keeping its saved folder.
        p.Companies.Rows(0)("name") = "Old Name"
        ' The row's name and folder are changed so that the second Retrieve can show which values
        ' it replaces and which it keeps.
        p.Companies.Rows(0)("lastfolder") = "/scans"
        Using r As New Robot(Robot.OnForm(Of frmSetCompany)(Sub(d)
                d.txtCompRef.Text = "ACME01"
                d.txtPassword.Text = "acme-pass"
                ClickLater(d.cmdOK)
            End Sub))
            ' The upper-case reference still matches the lower-case row: the count stays 1, the
            ' name is refreshed and lastfolder survives.
            f.cmdRetrieve.PerformClick()
        End Using
        f.Close()

        ' A fresh object loading from disk proves that Retrieve saved the change, not just the
        ' in-memory table.
        Dim Restarted As New clsPriroro
        Restarted.LoadCompanies()
        Assert.Equal(1, Restarted.Companies.Rows.Count)
        Assert.Equal("Acme Scanning Ltd", Restarted.Companies.Rows(0)("name"))
        Assert.Equal("/scans", Restarted.Companies.Rows(0)("lastfolder"))
    End Sub

    <Fact>
    Public Sub NewOpensTheRegistrationPageThenAsksForTheNewCompany()
        FreshStart()
        ' The page opened is read back from the temp file named by BROWSER_LOG.
        Dim Log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("BROWSER_LOG", Log)
        Dim Desc As String = Nothing
        Dim f As New frmCompanies
        f.Show()
        Using r As New Robot(Robot.OnForm(Of frmSetCompany)(Sub(d)
                Desc = d.lblDesc.Text
                ClickLater(d.cmdCancel)
            End Sub))
            ' New opens the registration page and then the Retrieve dialog with its own
            ' description. Cancelling it adds no company.
            f.cmdNew.PerformClick()
        End Using
        f.Close()
        Assert.StartsWith("Enter the Company Reference and Password from the web registration form", Desc)
        Assert.Equal(0, clsGlobals.PRIRORO.Companies.Rows.Count)
        ' The page opens without blocking, so the test waits for the log file to be written before
        ' reading it.
        WaitUntil(Function() File.ReadAllText(Log) <> "")
        Assert.Equal("http://registration.example/CompanyRegistration.aspx?PartnerID=1", File.ReadAllText(Log).Trim())
    End Sub

    <Fact>
    Public Sub EmptyReferenceOrPasswordIsRefused()
        FreshStart()
        Dim d As New frmSetCompany
        d.Show()
        Application.DoEvents()
        ' Two answers are needed for two refusals: first the empty reference, then the empty
        ' password once a reference is filled in.
        Using r As New Robot(Robot.Answer("OK"), Robot.Answer("OK"))
            d.cmdOK.PerformClick()
            d.txtCompRef.Text = "ACME01"
            d.cmdOK.PerformClick()
            Assert.Equal({"You need to key a Company Reference", "You need to key a password"}, r.Messages)
        End Using
        ' A refused dialog stays open and leaves CompRef as Nothing.
        Assert.True(d.Visible)
        Assert.Null(d.CompRef)
        d.Close()
    End Sub

    <Fact>
    Public Sub SignInOpensTheMainWindowForTheCompany()
        ' The file carries a user marker, so the grid's first row must show that user.
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "Pay (ZX90).pdf"), "x")
        ' The company is saved with this folder and last type PAY, which the main window should
        ' restore.
        SignIn("BETA02", "beta-pass", "Beta Records", Folder, "PAY")
        Dim f As frmCompanies = Global.BraleRo.My.MyProject.Forms.frmCompanies
        f.Show()
        ' Cancelling the password prompt keeps the list shown and creates no main window.
        Using r As New Robot(Robot.OnForm(Of frmPassword)(Sub(d) ClickLater(d.cmdCancel)))
            f.cmdOK.PerformClick()
        End Using
        Assert.True(f.Visible)
        Assert.Null(clsGlobals.MainForm)

        ' With the right password the main window opens, and the list hides.
        Using r As New Robot(Robot.OnForm(Of frmPassword)(Sub(d)
                d.txtPassword.Text = "beta-pass"
                ClickLater(d.cmdOK)
            End Sub))
            f.cmdOK.PerformClick()
        End Using
        Dim m As frmMain = clsGlobals.MainForm
        Assert.True(m.Visible)
        Assert.False(f.Visible)
        Assert.Equal("Beta Records [BETA02]", m.lblCompanyName.Text)
        ' The saved type code PAY appears by its display name.
        Assert.Equal("Payslip", m.luDocType.Text)
        Assert.Equal(Folder, m.txtFolder.EditValue)
        ' The summary of the latest uploads is read from the server when the window opens.
        Assert.Equal("2 documents uploaded on 30Nov26", m.lblDocs.Text)
        Assert.Equal("ZX90", m.gvFiles.GetDataRow(0)("user"))
        m.Close()
    End Sub

    <Fact>
    Public Sub ChangeCompanyReturnsToTheListAndClosingEnds()
        ' This company has no uploads (see ServiceTests), so the last-documents button must be
        ' disabled.
        SignIn("CORP03", "corp-pass", "Corp Three")
        Dim f As frmCompanies = Global.BraleRo.My.MyProject.Forms.frmCompanies
        f.Show()
        Using r As New Robot(Robot.OnForm(Of frmPassword)(Sub(d)
                d.txtPassword.Text = "corp-pass"
                ClickLater(d.cmdOK)
            End Sub))
            f.cmdOK.PerformClick()
        End Using
        Dim m As frmMain = clsGlobals.MainForm
        Assert.False(m.cmdShowLastDocs.Enabled)

        ' Change Company hides the main window and shows the list. The list's Cancel then returns
        ' to the main window instead of ending.
        m.cmdChange.PerformClick()
        Assert.True(f.Visible)
        Assert.False(m.Visible)
        f.cmdCancel.PerformClick()
        Assert.True(m.Visible)
        Assert.False(f.Visible)

        ' Closing the main window also disposes the list form it left behind.
        m.Close()
        Assert.True(f.IsDisposed)

        ' With ChangingCompany False, the list's Cancel is the exit path and disposes the list
        ' itself.
        clsGlobals.ChangingCompany = False
        Dim List As New frmCompanies
        List.Show()
        List.cmdCancel.PerformClick()
        Assert.True(List.IsDisposed)
    End Sub

End Class
