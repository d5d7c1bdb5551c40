' Edits the partner ID and lead-in/lead-out strings held on PRIRORO: Load copies them into the
' editors, OK writes them back and saves, and Cancel closes without saving. Double-clicking the
' partner ID label unlocks its editor, and the remove-companies button marks a reset.
Option Compare Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Public Class frmSettings
    ''' <summary>
    ''' Stays False unless company deletion succeeds; being public, it can still be read after the
    ''' form closes.
    ''' </summary>
    Public Reset As Boolean = False
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = Branding.Branding.GetLogoSmall
        Me.Icon = Branding.Branding.GetMainIcon
        txtPartnerID.EditValue = PRIRORO.PartnerID
        txtLeadIns.EditValue = PRIRORO.LeadIns
        txtLeadOuts.EditValue = PRIRORO.LeadOuts
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        PRIRORO.PartnerID = txtPartnerID.EditValue
        PRIRORO.LeadIns = txtLeadIns.EditValue
        PRIRORO.LeadOuts = txtLeadOuts.EditValue
        ' Empty lead-ins and lead-outs fall back to "(" and ")" before saving; a Nothing value
        ' compares equal to "" in VB, so it falls back too.
        If PRIRORO.LeadIns = "" Then PRIRORO.LeadIns = "("
        If PRIRORO.LeadOuts = "" Then PRIRORO.LeadOuts = ")"
        PRIRORO.SaveSettings()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub lblPartnerID_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPartnerID.DoubleClick
        txtPartnerID.Enabled = True
    End Sub
    Private Sub cmdRemoveCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveCompanies.Click
        ' Both statements after Then are conditional, so when DeleteCompanies returns False the
        ' form stays open and Reset stays False.
        If PRIRORO.DeleteCompanies Then Reset = True : Me.Close()
    End Sub
End Class
