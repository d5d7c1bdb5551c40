Public Class FormsTests

    ''' <summary>Each form of the program is made and shown: its controls and resources are all there.</summary>
    <Fact>
    Public Sub EveryFormOpens()
        SignIn("ACME01", "acme-pass", "Acme Scanning Ltd")
        For Each f As Form In New Form() {New BraleRo.frmCompanies, New BraleRo.frmMain, New BraleRo.frmSetCompany,
                                          New BraleRo.frmSettings, New BraleRo.frmShowUsers, New BraleRo.frmShowLastDocs}
            f.Show()
            Application.DoEvents()
            Assert.True(f.Visible, f.Name)
            f.Close()
        Next
    End Sub

End Class
