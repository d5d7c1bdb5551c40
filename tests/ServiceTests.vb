''' <summary>The service calls the program makes, through clsPriroro and the real proxies, against the stand-in server.</summary>
Public Class ServiceTests

    <Fact>
    Public Sub CompanyIsFoundOnlyWithItsPassword()
        Dim p As BraleRo.clsPriroro = FreshStart()
        Assert.Equal("Acme Scanning Ltd", p.GetCompany("ACME01", "acme-pass").Rows(0)("cmpname"))
        Using r As New Robot(Robot.Answer("OK"))
            ' A wrong password returns Nothing, and GetCompany shows the refusal box itself.
            Assert.Null(p.GetCompany("ACME01", "wrong"))
            Assert.Equal({"Invalid Company Reference or Password"}, r.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub CreatedUserIsListed()
        Dim p As BraleRo.clsPriroro = SignIn("ACME01", "acme-pass", "Acme Scanning Ltd")
        Dim Ref As String = UniqueRef()
        ' clsReturn wraps the raw reply, and Success reports whether the server accepted the new
        ' user.
        Assert.True(New BraleRo.clsReturn(p.Priroro.CreateUser(p.CompanyRef, p.CompanyPassword, Ref, "", "", "")).Success)
        ' The user list is in the reply's second table, index 1.
        Dim Users As DataTable = New BraleRo.clsReturn(p.Priroro.GetUsers(p.CompanyRef, p.CompanyPassword)).DS.Tables(1)
        Dim Row As DataRow = Users.Select("userref = '" & Ref & "'").Single()
        ' Each new user gets a four-digit PIN issued by the server.
        Assert.Matches("^\d{4}$", CStr(Row("userpass")))
        Assert.Equal(Today, CDate(Row("usercreatedate")).Date)
    End Sub

    <Fact>
    Public Sub DocumentTypesNeedAMasterPasswordThatIsAMultipleOf17()
        Dim p As BraleRo.clsPriroro = FreshStart()
        ' The types come in server order, with "0none" last.
        Assert.Equal({"INV", "PAY", "P60", "0none"}, p.DocTypes.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("doctyperef"))).ToArray())
        ' 18 is not a multiple of 17, so the master call must fail.
        Assert.False(New BraleRo.clsReturn(p.PriroroMaster.GetDocTypeList("18")).Success)
    End Sub

    <Fact>
    Public Sub LastUploadSummaryCountsTheLatestDay()
        Dim p As BraleRo.clsPriroro = SignIn("BETA02", "beta-pass", "Beta Records")
        p.GetCompanyLastUploads()
        ' Only the latest day's uploads are counted: 2 of the 3 documents listed.
        Assert.Equal("2 documents uploaded on 30Nov26", p.LastUploadString)
        Assert.Equal(3, p.LastDocs.Rows.Count)
        SignIn("CORP03", "corp-pass", "Corp Three").GetCompanyLastUploads()
        Assert.Equal("No Documents Uploaded", BraleRo.clsGlobals.PRIRORO.LastUploadString)
        ' A company with no uploads gets the no-documents text, and LastDocs stays Nothing.
        Assert.Null(BraleRo.clsGlobals.PRIRORO.LastDocs)
    End Sub

End Class
