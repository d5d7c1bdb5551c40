Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows from a test: waits with the message loop running, and answers the
''' message boxes and dialogs the code opens, from a timer, as a user would.
''' </summary>
Public Module Ui

    ''' <summary>The settings folder the program uses (under XDG_DATA_HOME, set by test.sh).</summary>
    Public Function SettingsFile(ByVal Name As String) As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PRIRORO", Name)
    End Function

    ''' <summary>Starts a test from no saved settings, with the fresh clsPriroro frmSplash makes.</summary>
    Public Function FreshStart() As BraleRo.clsPriroro
        For Each f As String In {"BraleRo.settings", "BraleRo.config"}
            If File.Exists(SettingsFile(f)) Then File.Delete(SettingsFile(f))
        Next
        Using Splash As New BraleRo.frmSplash
            Splash.Show()
        End Using
        BraleRo.clsGlobals.ChangingCompany = False
        BraleRo.clsGlobals.MainForm = Nothing
        Return BraleRo.clsGlobals.PRIRORO
    End Function

    ''' <summary>Saves a known company as Retrieve does and signs in to it, as frmCompanies' OK does.</summary>
    Public Function SignIn(ByVal Ref As String, ByVal Password As String, ByVal Name As String, Optional ByVal Folder As String = "", Optional ByVal DocType As String = "0none") As BraleRo.clsPriroro
        Dim p As BraleRo.clsPriroro = FreshStart()
        p.Companies.Rows.Add(Ref, Name, Name & " [" & Ref & "]", DocType, Folder, "", 0)
        p.SaveCompanies()
        p.CompanyRef = Ref
        p.CompanyPassword = Password
        BraleRo.clsGlobals.CurrCompanyName = Name & " [" & Ref & "]"
        Return p
    End Function

    ''' <summary>Signs in and opens the main window, as frmCompanies' OK does.</summary>
    Public Function OpenMain(ByVal Ref As String, ByVal Password As String, ByVal Name As String, Optional ByVal Folder As String = "", Optional ByVal DocType As String = "0none") As BraleRo.frmMain
        SignIn(Ref, Password, Name, Folder, DocType)
        BraleRo.clsGlobals.MainForm = New BraleRo.frmMain
        BraleRo.clsGlobals.MainForm.Show()
        Application.DoEvents()
        Return BraleRo.clsGlobals.MainForm
    End Function

    ''' <summary>The user and status the main window's grid shows for each file name.</summary>
    Public Function Listed(ByVal m As BraleRo.frmMain) As Dictionary(Of String, String)
        Return Enumerable.Range(0, m.gridFiles.Rows.Count).Select(Function(i) m.gvFiles.GetDataRow(i)) _
            .ToDictionary(Function(r) CStr(r("filename")), Function(r) CStr(r("user") & "|" & r("status")))
    End Function

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "brt_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Function UniqueRef() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    ''' <summary>Runs the message loop until Done holds, or fails after Seconds.</summary>
    Public Sub WaitUntil(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        While Not Done()
            If Now > Limit Then Throw New TimeoutException("Timed out waiting")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Function Visible(Of T As Form)() As T
        Return Application.OpenForms.Cast(Of Form).ToList().OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    Public Function MessageBoxes() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).ToList().Where(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm").ToList()
    End Function

    Public Function MessageText(ByVal Box As Form) As String
        Return CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
    End Function

    ''' <summary>Clicks the button later, from the message loop, so a dialog it opens does not block the caller.</summary>
    Public Sub ClickLater(ByVal b As Button)
        b.BeginInvoke(New Action(AddressOf b.PerformClick))
    End Sub

End Module

''' <summary>
''' Runs its steps in turn from a timer while the code under test shows its windows; a step is done
''' when it returns True. Messages keeps the text of every message box it answered.
''' </summary>
Public Class Robot
    Implements IDisposable

    Private ReadOnly Steps As New Queue(Of Func(Of Boolean))
    Private WithEvents Ticker As New Timer With {.Interval = 100}
    Private Busy As Boolean
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal ParamArray Steps As Func(Of Robot, Boolean)())
        For Each s As Func(Of Robot, Boolean) In Steps
            Dim Step1 As Func(Of Robot, Boolean) = s
            Me.Steps.Enqueue(Function() Step1(Me))
        Next
        Ticker.Start()
    End Sub

    Public ReadOnly Property Finished As Boolean
        Get
            Return Steps.Count = 0
        End Get
    End Property

    ''' <summary>A step that clicks Button on the next message box and keeps its text.</summary>
    Public Shared Function Answer(ByVal Button As String) As Func(Of Robot, Boolean)
        Return Function(r)
                   Dim Box As Form = MessageBoxes().FirstOrDefault()
                   If Box Is Nothing Then Return False
                   r.Messages.Add(MessageText(Box))
                   ClickLater(Box.Controls.OfType(Of Button).First(Function(b) b.Text = Button))
                   Return True
               End Function
    End Function

    ''' <summary>A step that waits for a visible form of type T and then runs Act on it.</summary>
    Public Shared Function OnForm(Of T As Form)(ByVal Act As Action(Of T)) As Func(Of Robot, Boolean)
        Return Function(r)
                   Dim f As T = Visible(Of T)()
                   If f Is Nothing OrElse MessageBoxes().Count > 0 Then Return False
                   Act(f)
                   Return True
               End Function
    End Function

    ''' <summary>A step that types FullPath into the next file dialog and saves.</summary>
    Public Shared Function SaveAs(ByVal FullPath As String) As Func(Of Robot, Boolean)
        Return Function(r)
                   Dim d As Form = Application.OpenForms.Cast(Of Form).ToList().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                   If d Is Nothing Then Return False
                   d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FullPath
                   ClickLater(d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save"))
                   Return True
               End Function
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        If Busy OrElse Steps.Count = 0 Then Return
        Busy = True
        Try
            If Steps.Peek()() Then Steps.Dequeue()
        Finally
            Busy = False
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        Ticker.Dispose()
    End Sub
End Class
