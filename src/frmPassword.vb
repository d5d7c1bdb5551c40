Option Compare Text

Public Class frmPassword
    ''' <summary>
    ''' What was typed when OK was pressed; "" when the dialog was cancelled.
    ''' </summary>
    Public Password As String = ""

    ''' <summary>
    ''' Shows the dialog modally for the company and returns when it closes.
    ''' </summary>
    Public Sub init(ByVal CompanyRef As String, ByVal CompanyName As String)
        lblCompanyName.Text = CompanyName
        Me.ShowDialog()
    End Sub

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall
        Me.Icon = Branding.Branding.GetMainIcon
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Password = txtPassword.Text
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Password = ""
        Me.Close()
    End Sub
End Class
