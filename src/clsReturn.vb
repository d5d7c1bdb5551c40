' Wraps a service reply whose table 0 carries retval and errmsg; Success is True when retval
' equals "ok", compared case-insensitively under Option Compare Text. The DataSet constructor
' relabels a reply received from a service, while the string constructor builds an equivalent
' status-only DataSet locally through MakeRet.
Option Compare Text

Public Class clsReturn
    'Return object for passing back quick answers

    Public Success As Boolean
    Public ErrMsg As String
    Public DS As DataSet
    ''' <summary>
    ''' Renames the set to Results and table 0 to Status, then accepts changes so the reply carries
    ''' no pending edits.
    ''' </summary>
    Public Sub New(ByVal DS As DataSet)
        Me.DS = DS
        DS.DataSetName = "Results"
        If DS.Tables(0).Rows(0)("retval") = "ok" Then
            Me.Success = True
        Else
            Me.Success = False
        End If
        DS.Tables(0).TableName = "Status"
        DS.AcceptChanges()
        Me.ErrMsg = DS.Tables(0).Rows(0)("errmsg")
    End Sub

    Public Sub New(ByVal RetVal As String, ByVal ErrMsg As String)
        Me.DS = MakeRet(RetVal, ErrMsg)
        If RetVal = "ok" Then
            Me.Success = True
        Else
            Me.Success = False
        End If
        Me.ErrMsg = ErrMsg
    End Sub

    Private Function MakeRet(ByVal RetVal As String, ByVal ErrMsg As String, Optional ByVal DS As DataSet = Nothing) As DataSet
        Dim dt As New DataTable
        Dim l As List(Of DataTable)
        dt.Columns.Add("retval", GetType(String))
        dt.Columns.Add("errmsg", GetType(String))
        dt.Rows.Add(dt.NewRow)
        dt.Rows(0)("retval") = RetVal
        dt.Rows(0)("errmsg") = ErrMsg
        dt.TableName = "status"
        dt.AcceptChanges()
        Dim RetDS As New DataSet("Results")
        l = New List(Of DataTable)
        RetDS.Tables.Add(dt)
        If Not DS Is Nothing Then
            ' Tables are first copied to a list because a collection cannot be changed while it is
            ' enumerated, and each table must leave DS before it can join RetDS.
            For Each dt In DS.Tables
                l.Add(dt)
            Next
            For Each dt In l
                DS.Tables.Remove(dt)
                RetDS.Tables.Add(dt)
                dt.AcceptChanges()
            Next
        End If
        RetDS.AcceptChanges()
        Return RetDS
    End Function
End Class
