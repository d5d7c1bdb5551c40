' Lets the user pick a company from the shared Companies table, add or refresh one through
' frmSetCompany, and open it after a password prompt. The list is bound to a name-sorted view of
' that table, and GetCompany writes rows back into it and saves. Choosing OK stores the company
' ref, password and name in clsGlobals and then initialises and shows the main form.
Option Compare Text
Option Explicit On

Public Class frmCompanies

    Private Sub frmCompanies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall
        Me.Icon = Branding.Branding.GetMainIcon
        ' Pumps messages every 100 ms until the splash screen reports it is done, so the list is
        ' not shown underneath it.
        While clsGlobals.SplashDone = False
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While

        Dim dv As DataView = New DataView(clsGlobals.PRIRORO.Companies, "", "name asc", DataViewRowState.CurrentRows)
        lbCompanies.DataSource = dv
        lbCompanies.DisplayMember = "nameref"
        lbCompanies.ValueMember = "ref"
        ' With no companies nothing can be chosen; OK is enabled again by the first selection
        ' change.
        If clsGlobals.PRIRORO.Companies.Rows.Count = 0 Then
            cmdOK.Enabled = False
        End If
        Me.BringToFront()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' While switching company the main form already exists, so this form is only hidden and
        ' the main form is shown again.
        If clsGlobals.ChangingCompany Then
            Me.Hide()
            clsGlobals.MainForm.Show()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        GetCompany(True)
    End Sub

    Private Sub cmdRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetrieve.Click
        GetCompany(False)
    End Sub

    Private Sub GetCompany(ByVal NewComp As Boolean)
        Dim form As New frmSetCompany
        If NewComp Then
            System.Diagnostics.Process.Start("http://registration.example/CompanyRegistration.aspx?PartnerID=" & clsGlobals.PRIRORO.PartnerID)
        End If
        form.NewComp = NewComp
        Me.Hide()
        form.ShowDialog()
        ' Only the dialog's fields are read below, so its window is released here.
        form.Dispose()
        Me.Show()
        ' An empty CompRef means the dialog gave no company, so nothing is saved.
        If form.CompRef = "" Then Exit Sub

        Dim AlreadyExists As Boolean = False
        Dim dr As DataRow
        For Each dr In clsGlobals.PRIRORO.Companies.Rows
            If dr("ref") = form.CompRef Then
                AlreadyExists = True
                Exit For
            End If
        Next

        ' Exit For leaves dr on the matching row, so an existing ref is updated in place. With
        ' Option Compare Text the ref match ignores case. Example: ref "abc" named "Old" becomes
        ' "New [abc]".
        If Not AlreadyExists Then dr = clsGlobals.PRIRORO.Companies.NewRow()
        dr("ref") = form.CompRef
        dr("name") = form.CompName
        dr("nameref") = form.CompName & " [" & form.CompRef & "]"
        If Not AlreadyExists Then
            ' Defaults are set only for new rows; existing rows keep their stored folder and
            ' password settings.
            dr("lasttype") = "0none"
            dr("lastfolder") = ""
            dr("rememberpassword") = 0
            dr("password") = ""
            clsGlobals.PRIRORO.Companies.Rows.Add(dr)
        End If
        clsGlobals.PRIRORO.SaveCompanies()

    End Sub

    Private Sub lbCompanies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCompanies.SelectedIndexChanged
        cmdOK.Enabled = True
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'get password
        Dim form As New frmPassword
        Me.Hide()
        form.init(CStr(lbCompanies.SelectedValue), lbCompanies.Text)
        ' An empty password is treated as a cancel and brings this list back.
        If form.Password <> "" Then
            ' The main form is created once and reused on later company changes.
            If clsGlobals.MainForm Is Nothing Then
                clsGlobals.MainForm = New frmMain
            End If
            clsGlobals.PRIRORO.CompanyRef = CStr(lbCompanies.SelectedValue)
            clsGlobals.PRIRORO.CompanyPassword = form.Password
            clsGlobals.CurrCompanyName = lbCompanies.Text

            clsGlobals.MainForm.InitForm()
            clsGlobals.MainForm.Show()
        Else
            Me.Show()
        End If
    End Sub
End Class
