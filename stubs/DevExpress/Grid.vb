' Stand-in for the DevExpress grid (DevExpress.XtraGrid and its views and columns) that the BraleRo
' forms use. GridControl is a read-only DataGridView that shows the visible columns of its
' GridView, sorted as the view's SortInfo says; option and appearance members only style.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid

    Public Class ControlNavigator
        Public Property Margin As Padding
    End Class

    Public Class ViewRepositoryCollection
        Inherits List(Of BaseView)
    End Class

    Public Class GridControl
        Inherits DataGridView
        Private mMainView As GridView
        Private mDataSource As Object
        Private mToolTipController As ToolTipController

        Public Sub New()
            ' The grid is always read-only here, whatever OptionsBehavior.Editable says, unlike
            ' DevExpress, where cells are editable by default.
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AutoGenerateColumns = False
            RowHeadersVisible = False
            ShowCellToolTips = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            BackgroundColor = Color.White
        End Sub

        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator

        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                ' Assigning the view here does not set its GridControl, unlike DevExpress, so
                ' CalcHitInfo and GetDataRow work only once GridControl is set on the view.
                mMainView = CType(value, GridView)
            End Set
        End Property

        Public Property ToolTipController As ToolTipController
            Get
                Return mToolTipController
            End Get
            Set(ByVal value As ToolTipController)
                mToolTipController = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

        ''' <summary>A DataTable is shown through a DataView sorted as the view's SortInfo says.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                ' Columns and sort are read only at this point, so columns or SortInfo changed
                ' later show only when DataSource is set again, unlike DevExpress, which updates
                ' the grid at once.
                MakeColumns()
                Dim Table As DataTable = TryCast(value, DataTable)
                If Table Is Nothing Then
                    ' A source that is not a DataTable is shown unsorted in this stub, unlike
                    ' DevExpress, which applies SortInfo to any source.
                    MyBase.DataSource = value
                    Return
                End If
                Dim View As New DataView(Table)
                If mMainView IsNot Nothing Then
                    View.Sort = String.Join(", ", mMainView.SortInfo.Where(Function(s) Table.Columns.Contains(s.Column.FieldName)) _
                        .Select(Function(s) "[" & s.Column.FieldName & "]" & If(s.SortOrder = Data.ColumnSortOrder.Descending, " DESC", " ASC")))
                End If
                MyBase.DataSource = View
            End Set
        End Property

        Public Function GetViewAt(ByVal Point As Point) As BaseView
            If ClientRectangle.Contains(Point) Then Return mMainView
            Return Nothing
        End Function

        Private Sub MakeColumns()
            Columns.Clear()
            If mMainView Is Nothing Then Return
            For Each gc As GridColumn In mMainView.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex)
                Dim col As DataGridViewColumn
                If TypeOf gc.ColumnEdit Is RepositoryItemCheckEdit Then
                    col = New DataGridViewImageColumn With {.ValueType = GetType(Object), .ImageLayout = DataGridViewImageCellLayout.Zoom}
                Else
                    col = New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.Automatic}
                    col.DefaultCellStyle.Format = gc.DisplayFormat.FormatString
                End If
                col.DataPropertyName = gc.FieldName
                col.HeaderText = gc.Caption
                col.Name = gc.FieldName
                If gc.Width > 0 Then col.Width = gc.Width
                col.Tag = gc
                Columns.Add(col)
            Next
            If mMainView.RowHeight > 0 Then RowTemplate.Height = mMainView.RowHeight
        End Sub

        ''' <summary>The grid column shown at Index, or Nothing.</summary>
        Friend Function GridColumnAt(ByVal Index As Integer) As GridColumn
            If Index < 0 OrElse Index >= Columns.Count Then Return Nothing
            Return TryCast(Columns(Index).Tag, GridColumn)
        End Function

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            Dim Edit As RepositoryItemCheckEdit = Nothing
            Dim gc As GridColumn = GridColumnAt(e.ColumnIndex)
            If gc IsNot Nothing Then Edit = TryCast(gc.ColumnEdit, RepositoryItemCheckEdit)
            If Edit IsNot Nothing Then
                e.Value = Edit.GetImage(e.Value)
                e.FormattingApplied = True
                Return
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowGroup As DefaultBoolean
        Public Property AllowIncrementalSearch As Boolean = True
        Public Property AllowMerge As DefaultBoolean
        Public Property AllowMove As Boolean = True
        Public Property AllowShowHide As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As DefaultBoolean
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property TabStop As Boolean = True
    End Class

    Public Class GridColumn
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(ByVal Column As GridColumn, ByVal SortOrder As Data.ColumnSortOrder)
            Me.Column = Column
            Me.SortOrder = SortOrder
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As Data.ColumnSortOrder
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits List(Of GridColumnSortInfo)
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property GridControl As GridControl
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property CustomizationFormHint As New AppearanceObject
        Public ReadOnly Property DetailTip As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        Public Property AllowAddRows As DefaultBoolean
        Public Property AllowDeleteRows As DefaultBoolean
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
        Public Property ShowAutoFilterRowItem As Boolean = True
        Public Property ShowDateTimeGroupIntervalItems As Boolean = True
        Public Property ShowGroupSortSummaryItems As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    ''' <summary>The columns, sort and row lookup of a GridControl.</summary>
    Public Class GridView
        Inherits BaseView
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property RowHeight As Integer = -1

        ''' <summary>What lies at Point, in the grid's client coordinates.</summary>
        Public Function CalcHitInfo(ByVal Point As Point) As GridHitInfo
            Dim Info As New GridHitInfo
            Dim Hit As DataGridView.HitTestInfo = GridControl.HitTest(Point.X, Point.Y)
            ' Only data cells are reported; a header or an empty area gives None here, unlike
            ' DevExpress, which reports Column or EmptyRow.
            If Hit.Type = DataGridViewHitTestType.Cell Then
                Info.HitTest = GridHitTest.RowCell
                Info.RowHandle = Hit.RowIndex
                Info.Column = GridControl.GridColumnAt(Hit.ColumnIndex)
            End If
            Return Info
        End Function

        ''' <summary>The data row shown at RowHandle, in the grid's current order, or Nothing.</summary>
        Public Function GetDataRow(ByVal RowHandle As Integer) As DataRow
            If RowHandle < 0 OrElse RowHandle >= GridControl.Rows.Count Then Return Nothing
            Dim Item As DataRowView = TryCast(GridControl.Rows(RowHandle).DataBoundItem, DataRowView)
            Return If(Item Is Nothing, Nothing, Item.Row)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Enum GridHitTest
        None
        RowCell
        Column
        EmptyRow
    End Enum

    Public Class GridHitInfo
        Public Property HitTest As GridHitTest = GridHitTest.None
        Public Property RowHandle As Integer = Integer.MinValue
        Public Property Column As GridColumn
    End Class

End Namespace
