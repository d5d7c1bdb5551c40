' Shows the recent documents from PRIRORO.LastDocs in a grid, with the logo, icon and current
' company name, and prints that grid through a DevExpress ribbon print preview. The print button
' calls printGrid, which builds a PrintableComponentLink over the grid and hooks
' Link_CreateMarginalHeaderArea to it. printGrid must set H1 and Wid1 before CreateDocument,
' because the header handler reads those fields while it draws each page header.
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.LookAndFeel
Imports Branding

Public Class frmShowLastDocs
    Private Sub frmShowLastDocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = GetLogoSmall()
        Me.Icon = GetMainIcon()
        gridDocs.DataSource = PRIRORO.LastDocs
        lblCompName.Text = CurrCompanyName
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Function SanitiseFilename(ByVal Fn As String) As String
        ' Only the lowercased copy of each character is tested, so the original case is kept, e.g.
        ' "My Doc.pdf" becomes "My_Doc.pdf".
        Dim ValidChars As String = "01234567890abcdefghijklmnopqrstuvwxyz." : Dim c As Char
        Dim NewFn As String = ""

        For Each c In Fn
            If ValidChars.Contains(Char.ToLower(c)) Then NewFn += c Else NewFn += "_"
        Next
        Return NewFn
    End Function

    ''' <summary>
    ''' These fields are shared state: printGrid writes them and the header handler reads them
    ''' during CreateDocument.
    ''' </summary>
    Dim H1 As String, H2 As String, Wid1 As Integer

    Private Sub printGrid()
        Dim Link As New PrintableComponentLink(New PrintingSystem())
        AddHandler Link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        ' Wid1 sets the header box widths, so with 700 they are 140 (0.2) and 490 (0.7).
        Wid1 = 700
        ' Specify the control whose content should be printed
        Link.Component = gridDocs

        ' Specify paper orientation
        Link.Landscape = False

        ' Specify document header
        H1 = "Last Documents"

        ' Specify paper kind
        Link.PaperKind = System.Drawing.Printing.PaperKind.A4

        ' The marginal header is drawn inside the top margin, so 100 leaves room for its two
        ' 20-unit rows.
        Link.Margins.Top = 100
        Link.Margins.Left = 20
        Link.Margins.Right = 20
        Link.Margins.Bottom = 20

        ' Generate the document
        Link.CreateDocument()
        ' Show the print preview
        Link.ShowRibbonPreview(UserLookAndFeel.Default)
    End Sub
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, _
    ByVal e As CreateAreaEventArgs)
        Dim br As BorderSide = BorderSide.None
        Dim textBrick2, textBrick4 As PageInfoBrick
        Dim textBrick1, textBrick3 As TextBrick

        ' The date sits on the top row and the page count on the second, both far-aligned in a
        ' 140-wide box.
        textBrick2 = e.Graph.DrawPageInfo(PageInfo.DateTime, "", Color.Black, New RectangleF(0, 0, Wid1 * 0.2, 20), br)
        textBrick2.Font = New Font("Arial", 12)

        textBrick2.LineAlignment = BrickAlignment.Near
        textBrick2.Alignment = BrickAlignment.Far
        textBrick2.AutoWidth = True

        textBrick4 = e.Graph.DrawPageInfo(PageInfo.NumberOfTotal, "", Color.Black, New RectangleF(0, 20, Wid1 * 0.2, 40), br)
        textBrick4.Font = New Font("Arial", 12)
        textBrick4.LineAlignment = BrickAlignment.Far
        textBrick4.Alignment = BrickAlignment.Far
        textBrick4.AutoWidth = True

        ' The company name and the H1 title fill the same two rows, near-aligned in 490-wide
        ' boxes.
        textBrick1 = e.Graph.DrawString(CurrCompanyName, Color.Black, New RectangleF(0, 0, Wid1 * 0.7, 40), br)
        textBrick1.Font = New Font("Arial", 12, FontStyle.Bold)
        textBrick1.StringFormat = New BrickStringFormat(StringAlignment.Near)
        textBrick1.HorzAlignment = DevExpress.Utils.HorzAlignment.Near

        textBrick3 = e.Graph.DrawString(H1, Color.Black, New RectangleF(0, 20, Wid1 * 0.7, 40), br)
        textBrick3.Font = New Font("Arial", 12)
        textBrick3.StringFormat = New BrickStringFormat(StringAlignment.Near)
        textBrick3.HorzAlignment = DevExpress.Utils.HorzAlignment.Near

    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        printGrid()
    End Sub

End Class
