Option Compare Text

Public Class frmSplash

    ''' <summary>
    ''' Loads what the company list and the main window read: the saved settings, the companies and
    ''' the document types. frmCompanies' Load waits for SplashDone.
    ''' </summary>
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall
        lblTitle.Text = Branding.Branding.GetMainFormTitle

        clsGlobals.PRIRORO = New clsPriroro
        clsGlobals.PRIRORO.LoadSettings()
        clsGlobals.PRIRORO.LoadCompanies()
        clsGlobals.PRIRORO.GetDocTypes()
        clsGlobals.SplashDone = True
    End Sub
End Class
