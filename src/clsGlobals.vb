' Holds shared app state: the clsPriroro session, the main form, and the company-switch and splash
' flags.
Option Compare Text

Module clsGlobals
    Public PRIRORO As clsPriroro

    Public MainForm As frmMain

    Public ChangingCompany As Boolean = False
    Public SplashDone As Boolean = False

    Public CurrCompanyName As String

End Module
