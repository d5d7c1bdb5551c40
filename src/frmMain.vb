' Main window for uploading the files in a chosen folder under a chosen document type for the
' current company. On load it restores the company's last document type and folder and lists that
' folder's files in the grid. Later changes to either value are written back to the company row
' and saved, and a folder change relists the files. Upload checks the type and the users, runs the
' upload with progress bars, then relists the folder. Option Compare Text makes string comparisons
' such as the "0none" check ignore case.
Option Compare Text

Public Class frmMain
    ''' <summary>
    ''' Stays False until InitForm has run, so the EditValueChanged handlers do not save or relist
    ''' while InitForm fills the editors.
    ''' </summary>
    Private FinishedInit As Boolean = False
    Private Sub frmMain_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' close all other forms that may be open
        frmCompanies.Close()
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall()
        Me.Icon = Branding.Branding.GetMainIcon()
        Me.Text = Branding.Branding.GetMainFormTitle()

        ' InitForm runs before FinishedInit is set, so setting EditValue inside it does not
        ' trigger the save handlers.
        InitForm()

        FinishedInit = True
    End Sub

    Private Sub SaveDetails()

    End Sub

    Sub InitForm()
        Dim row As DataRow

        lblCompanyName.Text = clsGlobals.CurrCompanyName

        ' The lookup keeps doctyperef as its value and shows only the doctypedesc column, with no
        ' header.
        Me.luDocType.Properties.DataSource = clsGlobals.PRIRORO.DocTypes
        Me.luDocType.Properties.DisplayMember = "doctypedesc"
        Me.luDocType.Properties.ValueMember = "doctyperef"
        Me.luDocType.Properties.ShowHeader = False
        Me.luDocType.Properties.Columns.Clear()
        Me.luDocType.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("doctypedesc", "", 0))

        ' The current company's row holds the last type and folder. These restore the previous
        ' session's choices.
        row = clsGlobals.PRIRORO.GetCurrcompany(clsGlobals.PRIRORO.CompanyRef)
        Me.luDocType.EditValue = row("lasttype")
        Me.txtFolder.EditValue = row("lastfolder")

        clsGlobals.PRIRORO.GetCompanyLastUploads()
        lblDocs.Text = clsGlobals.PRIRORO.LastUploadString

        ' The last-documents button is enabled only when LastDocs is set.
        If clsGlobals.PRIRORO.LastDocs Is Nothing Then
            cmdShowLastDocs.Enabled = False
        Else
            cmdShowLastDocs.Enabled = True
        End If

        ' Called directly because the guarded folder handler skips the relist during init.
        cmdShowFiles_Click(Nothing, Nothing)
    End Sub

    Private Sub txtFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFolder.ButtonClick
        dlgFolder.ShowDialog()
        ' An empty SelectedPath leaves the folder as it was. Otherwise, setting EditValue fires
        ' txtFolder_EditValueChanged, which saves the folder and relists the files.
        If dlgFolder.SelectedPath = "" Then Exit Sub

        txtFolder.EditValue = dlgFolder.SelectedPath
    End Sub

    Private Sub cmdShowFiles_Click(sender As System.Object, e As System.EventArgs) Handles cmdShowFiles.Click
        Dim dt As DataTable

        SaveDetails()

        ' The grid is rebound to a fresh table on each call, so it always reflects the folder as
        ' it is now.
        dt = clsGlobals.PRIRORO.GetFiles(txtFolder.EditValue)

        Me.gridFiles.DataSource = dt
    End Sub

    Private Sub cmdUpload_Click(sender As Object, e As EventArgs) Handles cmdUpload.Click
        ' A doctyperef of "0none" counts as no selection. Because of Option Compare Text, "0NONE"
        ' matches too.
        If Me.luDocType.EditValue = "0none" Then
            MsgBox("Please Select a DocType")
            Me.luDocType.Focus()
            Exit Sub
        End If

        ' Only a listed folder is uploaded; with no folder shown the file list is empty or stale.
        If Me.gridFiles.DataSource Is Nothing Then Exit Sub

        ' check that there are no un-matched users in the list of files
        If clsGlobals.PRIRORO.AllUsersValid() = False Then
            ' Choosing Cancel stops the upload. Choosing OK uploads the remaining files.
            If MsgBox("Some Files have no User Specified." + vbCrLf +
                "They will not be uploaded.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Missing Users") = MsgBoxResult.Cancel Then Exit Sub
        End If

        If clsGlobals.PRIRORO.CheckForNewUsers() Then
            If MsgBox("New Users have been found." + vbCrLf +
                "They will be created on Upload.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "New Users Found") = MsgBoxResult.Cancel Then Exit Sub
        End If

        ' The per-file and overall progress controls are shown only while UploadFiles runs. The
        ' overall bar starts at 0.
        Me.progFile.Visible = True
        Me.lblProgress.Visible = True
        Me.progAll.EditValue = 0
        Me.progAll.Visible = True
        Me.lblAll.Visible = True

        ' The flag is cleared before each run and Cancel is enabled, so a cancel from an earlier
        ' run is not carried into this one.
        clsGlobals.PRIRORO.CancelUpload = False
        Me.cmdCancel.Enabled = True

        clsGlobals.PRIRORO.UploadFiles(Me.luDocType.EditValue, Me.progFile, Me.lblProgress, Me.progAll, Me.lblAll)

        Me.cmdCancel.Enabled = False

        Me.progFile.Visible = False
        Me.lblProgress.Visible = False
        Me.progAll.Visible = False
        Me.lblAll.Visible = False

        ' Lets pending UI work, such as hiding the progress controls, be handled before the list
        ' is rebuilt.
        Application.DoEvents()

        ' now refresh the file list

        cmdShowFiles_Click(Nothing, Nothing)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' This only sets the shared flag. UploadFiles is the only code shown that receives it.
        clsGlobals.PRIRORO.CancelUpload = True
    End Sub

    Private Sub luDocType_EditValueChanged(sender As Object, e As EventArgs) Handles luDocType.EditValueChanged
        Dim row As DataRow

        ' Both change handlers follow the same pattern: update the company row, then save all
        ' companies.
        If FinishedInit = False Then Exit Sub

        row = clsGlobals.PRIRORO.GetCurrcompany(clsGlobals.PRIRORO.CompanyRef)
        row("lasttype") = Me.luDocType.EditValue

        clsGlobals.PRIRORO.SaveCompanies()
    End Sub

    Private Sub txtFolder_EditValueChanged(sender As Object, e As EventArgs) Handles txtFolder.EditValueChanged
        Dim row As DataRow

        If FinishedInit = False Then Exit Sub

        row = clsGlobals.PRIRORO.GetCurrcompany(clsGlobals.PRIRORO.CompanyRef)
        row("lastfolder") = Me.txtFolder.EditValue

        clsGlobals.PRIRORO.SaveCompanies()

        cmdShowFiles_Click(Nothing, Nothing)
    End Sub

    Private Sub cmdChange_Click(sender As Object, e As EventArgs) Handles cmdChange.Click
        ' allows the user to re-enter the company details
        clsGlobals.ChangingCompany = True

        ' Sets ChangingCompany before showing the companies form. Hides this form rather than
        ' closing it, since closing would also close frmCompanies through FormClosed.
        frmCompanies.Show()
        Me.Hide()
    End Sub

    Private Sub cmdShowUsers_Click(sender As Object, e As EventArgs) Handles cmdShowUsers.Click
        '
        ' shows users for this company
        '
        Dim fusers As New frmShowUsers

        fusers.ShowDialog()
    End Sub

    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) _
            Handles ToolTipController1.GetActiveObjectInfo
        Dim info As DevExpress.Utils.ToolTipControlInfo = Nothing
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        Dim strLongDesc As String
        Dim strShortDesc As String

        If e.SelectedControl IsNot gridFiles Then Return

        view = CType(gridFiles.GetViewAt(e.ControlMousePosition), _
        DevExpress.XtraGrid.Views.Grid.GridView)

        If view Is Nothing Then Return

        hitInfo = view.CalcHitInfo(e.ControlMousePosition)
        If hitInfo.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.RowCell Then
            ' Obtain the cell value that is pointed to by the mouse, 
            ' assign it to the ToolTipControlInfo.Object property
            ' and display the hint for this object.
            Dim o As Object = hitInfo.HitTest.ToString() + hitInfo.RowHandle.ToString()
            If hitInfo.Column.FieldName = "status" Then
                ' determine hint text from object
                Dim obj As DataRow
                obj = gvFiles.GetDataRow(hitInfo.RowHandle)

                If hitInfo.RowHandle < 0 Then Exit Sub
                If obj Is Nothing Then Exit Sub

                ' A status of 0 means the file is skipped and 1 means a normal upload. Any other
                ' value, such as 2, means a user is created first.
                Select Case obj("status")
                    Case 0
                        strLongDesc = "This file will not be uploaded" + vbCrLf +
                            "because it has no user info"
                        strShortDesc = "Won't be Uploaded"

                    Case 1
                        strLongDesc = "This file will be uploaded normally"
                        strShortDesc = "Normal Upload"

                    Case Else
                        strLongDesc = "This file will have a User created" + vbCrLf +
                                "and then the file will be uploaded"
                        strShortDesc = "New User + Upload"

                End Select

                ' The status doubles as the image index. For example, status 2 shows image 2.
                ToolTipController1.ImageIndex = CInt(obj("status"))

                info = New DevExpress.Utils.ToolTipControlInfo(o, strLongDesc, strShortDesc)
            End If
        End If
        ' e.Info is left untouched unless the mouse is over a status cell.
        If info IsNot Nothing Then e.Info = info
    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click
        Dim frm As New frmSettings

        frm.ShowDialog()

        ' After a settings reset, this form is closed. Its FormClosed handler then closes
        ' frmCompanies as well.
        If frm.Reset = True Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdShowLastDocs_Click(sender As Object, e As EventArgs) Handles cmdShowLastDocs.Click
        '
        ' shows the last documents uploaded for this company
        '
        Dim fshow As New frmShowLastDocs

        fshow.ShowDialog()
    End Sub
End Class
