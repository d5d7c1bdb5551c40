' Shows the current company's user table in a grid and offers two outputs from it: a CSV file and
' a printed list. Export reads the same shared table the grid is bound to and writes the file
' directly. Printing builds a document from the grid, then raises a header callback that draws
' from form fields set just before. Text comparison mode makes the empty-filename check
' case-insensitive, though that changes nothing for an empty string.
Option Compare Text

Imports System.IO
Imports Branding

Public Class frmShowUsers

    Private Sub frmShowUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbHeader.Image = GetLogoSmall()
        Me.Icon = GetMainIcon()

        ' The grid binds directly to the shared table, so the grid and the export show the same
        ' rows.
        gridUsers.DataSource = PRIRORO.Users
        lblCompName.Text = CurrCompanyName
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub cmdExportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportCSV.Click
        Dim SB As New Text.StringBuilder

        ' Suggests a default name such as "Users_Acme___Co." for a company called "Acme & Co.".
        fdSaveCSV.FileName = "Users_" & SanitiseFilename(CurrCompanyName)
        If fdSaveCSV.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        If fdSaveCSV.FileName = "" Then Exit Sub

        Dim s As String
        Dim Row As DataRow
        s = """userref"",""userpin"",""datecreated"""
        SB.AppendLine(s)
        For Each Row In PRIRORO.Users.Rows
            ' Rows come out in the table's own order, not the grid's newest-first sort. Only the
            ' date is unquoted, and it is always written as day/month/year whatever the locale. A
            ' quote inside a quoted value is doubled.
            s = """" & Row("userref").ToString.Replace("""", """""") & """,""" & Row("userpass").ToString.Replace("""", """""") & """," & Format(Row("usercreatedate"), "dd/MM/yyyy")
            SB.AppendLine(s)
        Next
        ' Passing False overwrites any existing file instead of appending to it.
        My.Computer.FileSystem.WriteAllText(fdSaveCSV.FileName, SB.ToString, False)
        MsgBox("CSV File Saved", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Keeps letters, digits and dots in their original case and replaces every other character,
    ''' spaces included, with "_". The output is always the same length as the input, and empty
    ''' input gives an empty string.
    ''' </summary>
    Private Function SanitiseFilename(ByVal Fn As String) As String
        Dim OK As String = "01234567890abcdefghijklmnopqrstuvwxyz."
        Dim ch As Char
        Dim Nstr As String = ""
        For Each ch In Fn
            ' The character is lowercased because String.Contains compares ordinally, so uppercase
            ' letters would otherwise fail the test.
            If OK.Contains(Char.ToLower(ch)) Then
                Nstr &= ch
            Else
                Nstr &= "_"
            End If
        Next
        SanitiseFilename = Nstr
    End Function

    Private Sub printGrid()
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())

        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        ' Wid1 and H1 must be set before CreateDocument, because the header handler reads them
        ' while the document is being built.
        Wid1 = 700

        link.Component = gridUsers
        link.Landscape = False
        H1 = "User List"
        link.PaperKind = System.Drawing.Printing.PaperKind.A4
        ' The 100-unit top margin leaves room for the two 20-unit header rows.
        link.Margins.Top = 100
        link.Margins.Left = 20
        link.Margins.Right = 20
        link.Margins.Bottom = 20


        link.CreateDocument()
        link.ShowRibbonPreview(DevExpress.LookAndFeel.UserLookAndFeel.Default)


    End Sub
    Dim H1, H2 As String
    Dim Wid1 As Integer
    ''' <summary>
    ''' With Wid1 = 700, the date and page count use a box 140 wide, aligned to its far edge. The
    ''' company name and caption use a box 490 wide from the same left edge, aligned near.
    ''' </summary>
    Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim BS As DevExpress.XtraPrinting.BorderSide = DevExpress.XtraPrinting.BorderSide.None

        Dim DateBrick As DevExpress.XtraPrinting.PageInfoBrick
        DateBrick = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.DateTime, "", Color.Black, New RectangleF(0, 0, Wid1 * 0.2, 20), BS)
        DateBrick.Font = New Font("Arial", 12)
        DateBrick.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Near
        DateBrick.Alignment = DevExpress.XtraPrinting.BrickAlignment.Far
        DateBrick.AutoWidth = True

        Dim PageBrick As DevExpress.XtraPrinting.PageInfoBrick
        ' Sits one row below the date at y = 20 and shows the page as "n of total".
        PageBrick = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.NumberOfTotal, "", Color.Black, New RectangleF(0, 20, Wid1 * 0.2, 40), BS)
        PageBrick.Font = New Font("Arial", 12)
        PageBrick.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Far
        PageBrick.Alignment = DevExpress.XtraPrinting.BrickAlignment.Far
        PageBrick.AutoWidth = True

        Dim CompName As DevExpress.XtraPrinting.TextBrick
        CompName = e.Graph.DrawString(CurrCompanyName, Color.Black, New RectangleF(0, 0, Wid1 * 0.7, 40), DevExpress.XtraPrinting.BorderSide.None)
        CompName.Font = New Font("Arial", 12, FontStyle.Bold)
        CompName.StringFormat = New DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Near)
        CompName.HorzAlignment = DevExpress.Utils.HorzAlignment.Near

        Dim Cap1 As DevExpress.XtraPrinting.TextBrick
        ' The caption takes the title that printGrid stored in H1.
        Cap1 = e.Graph.DrawString(H1, Color.Black, New RectangleF(0, 20, Wid1 * 0.7, 40), DevExpress.XtraPrinting.BorderSide.None)
        Cap1.Font = New Font("Arial", 12)
        Cap1.StringFormat = New DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Near)
        Cap1.HorzAlignment = DevExpress.Utils.HorzAlignment.Near

    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        printGrid()

    End Sub
End Class
