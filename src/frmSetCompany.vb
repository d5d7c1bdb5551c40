' Dialog that asks for a company reference and password, rejects empty entries, and looks the pair
' up through clsGlobals.PRIRORO.GetCompany. When a table comes back, the reference, password and
' the first row's cmpname are copied into the public fields and the form closes. Cancel closes the
' form without setting those fields.
Option Compare Text
Imports Branding
Imports System.Data
Imports System.Data.SqlClient
Public Class frmSetCompany
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown to pick the prompt text.
    ''' </summary>
    Public NewComp As Boolean
    Public CompRef As String
    Public Password As String
    Public CompName As String

    Private FirstFocus As Boolean = True

    Private Sub frmSetCompany_Load(sender As Object, e As EventArgs) Handles Me.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall
        Me.Icon = Branding.Branding.GetMainIcon

        If NewComp Then
            lblDesc.Text = "Enter the Company Reference and Password from the web registration form here."
        Else
            lblDesc.Text = "Enter your existing Company Reference and Password here to add it to your selection list."
        End If

        txtCompRef.Focus()

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        ' Only the empty string is refused, so input made only of spaces still reaches the lookup.
        If txtCompRef.Text = "" Then
            MsgBox("You need to key a Company Reference", vbExclamation, "Error")
            txtCompRef.Focus()
            Exit Sub
        End If

        If txtPassword.Text = "" Then
            MsgBox("You need to key a password", vbExclamation, "Error")
            txtPassword.Focus()
            Exit Sub
        End If

        Dim dt As DataTable = clsGlobals.PRIRORO.GetCompany(txtCompRef.Text, txtPassword.Text)

        ' On Nothing the dialog stays open with the reference selected for retyping, and this
        ' handler shows no message of its own.
        If dt Is Nothing Then
            txtCompRef.Focus()
            txtCompRef.SelectAll()
        Else
            Me.CompRef = txtCompRef.Text
            Me.Password = txtPassword.Text
            ' The code takes row 0 as soon as the table is not Nothing.
            Me.CompName = dt.Rows(0)("cmpname")
            Me.Close()
        End If

    End Sub
    Private Sub frmSetCompany_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus set during Load has no effect before the form is visible, so it is repeated here;
        ' nothing here sets FirstFocus to False.
        If Me.FirstFocus Then
            txtCompRef.Focus()
        End If

    End Sub
End Class
