Option Compare Text

Namespace Global.Branding

    ''' <summary>
    ''' The look and the partner of this build: the header logo, the window icon, the main window's
    ''' title and the partner id sent to the registration page. The logo and icon are blank
    ''' placeholders.
    ''' </summary>
    Public Module Branding

        Public Function GetLogoSmall() As Image
            Dim Logo As New Bitmap(114, 46)
            Using g As Graphics = Graphics.FromImage(Logo)
                g.Clear(Color.White)
            End Using
            Return Logo
        End Function

        Public Function GetMainIcon() As Icon
            Return New Icon(GetType(Branding).Assembly.GetManifestResourceStream("BraleRo.main.ico"))
        End Function

        Public Function GetMainFormTitle() As String
            Return "priroRo Deposit File Uploader"
        End Function

        Public Function GetPartnerID() As String
            Return "1"
        End Function

    End Module

End Namespace
