' Stand-in for the DevExpress editors (DevExpress.XtraEditors, .Controls, .Repository) that the
' BraleRo forms use, each built on the System.Windows.Forms control closest to it. Appearance and
' option members only style; a font or back colour set through them is applied when the control
' is created.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        Glyph
    End Enum

    Public Enum CheckStyles
        Standard
        Style16
        UserDefined
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(ByVal Kind As ButtonPredefines)
            Me.Kind = Kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal Button As EditorButton)
            Me.Button = Button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    Public Class LookUpColumnInfo
        Public Sub New(ByVal FieldName As String, ByVal Caption As String, ByVal Width As Integer)
            Me.FieldName = FieldName
            Me.Caption = Caption
            Me.Width = Width
        End Sub
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits List(Of LookUpColumnInfo)
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Implements ISupportInitialize
        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private ReadOnly Owner As TextBox
        Public Sub New(ByVal Owner As TextBox)
            Me.Owner = Owner
        End Sub
        Public Property PasswordChar As Char
            Get
                Return Owner.PasswordChar
            End Get
            Set(ByVal value As Char)
                Owner.PasswordChar = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public Sub New(ByVal Owner As TextBox)
            MyBase.New(Owner)
        End Sub
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property ButtonsStyle As BorderStyles
    End Class

    ''' <summary>The list a LookUpEdit shows: DisplayMember of each row, standing for ValueMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItem
        Private ReadOnly Owner As LookUpEdit
        Private mDataSource As Object
        Private mDisplayMember As String = ""
        Private mValueMember As String = ""
        Public Sub New(ByVal Owner As LookUpEdit)
            Me.Owner = Owner
        End Sub
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Owner.FillList()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return mDisplayMember
            End Get
            Set(ByVal value As String)
                mDisplayMember = value
                Owner.FillList()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return mValueMember
            End Get
            Set(ByVal value As String)
                mValueMember = value
                Owner.FillList()
            End Set
        End Property
        Public Property ShowHeader As Boolean = True
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public ReadOnly Property Buttons As New EditorButtonCollection
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Private ReadOnly Owner As ProgressBar
        Public Sub New(ByVal Owner As ProgressBar)
            Me.Owner = Owner
        End Sub
        Public Property Minimum As Integer
            Get
                Return Owner.Minimum
            End Get
            Set(ByVal value As Integer)
                Owner.Minimum = value
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return Owner.Maximum
            End Get
            Set(ByVal value As Integer)
                Owner.Maximum = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' In a grid column, shows the image of Images that stands for the cell's value: the checked,
    ''' grayed or unchecked one. Values are compared as text, so 0 matches "0".
    ''' </summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property AllowGrayed As Boolean
        Public Property CheckStyle As CheckStyles
        Public Property ImageIndexChecked As Integer = -1
        Public Property ImageIndexGrayed As Integer = -1
        Public Property ImageIndexUnchecked As Integer = -1
        Public Property Images As ImageList
        Public Property ValueChecked As Object = True
        Public Property ValueGrayed As Object
        Public Property ValueUnchecked As Object = False

        Friend Function GetImage(ByVal Value As Object) As Image
            Dim Index As Integer = -1
            If SameValue(Value, ValueChecked) Then
                Index = ImageIndexChecked
            ElseIf SameValue(Value, ValueUnchecked) Then
                Index = ImageIndexUnchecked
            ElseIf SameValue(Value, ValueGrayed) Then
                Index = ImageIndexGrayed
            End If
            If Images Is Nothing OrElse Index < 0 OrElse Index >= Images.Images.Count Then Return Nothing
            Return Images.Images(Index)
        End Function

        Private Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse IsDBNull(a) Then Return False
            Return String.Equals(a.ToString(), b.ToString())
        End Function
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
        MiddleRight
        TopCenter
        BottomCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Class SimpleButton
        Inherits Button
        Private mImageLocation As ImageLocation
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ToolTip As String = ""
        Public Property ToolTipTitle As String = ""

        Public Property ImageLocation As ImageLocation
            Get
                Return mImageLocation
            End Get
            Set(ByVal value As ImageLocation)
                mImageLocation = value
                Select Case value
                    Case ImageLocation.MiddleLeft
                        ImageAlign = ContentAlignment.MiddleLeft
                        TextImageRelation = TextImageRelation.ImageBeforeText
                    Case ImageLocation.MiddleRight
                        ImageAlign = ContentAlignment.MiddleRight
                        TextImageRelation = TextImageRelation.TextBeforeImage
                    ' TopCenter and BottomCenter only centre the image here, unlike DevExpress,
                    ' which places it above or below the text.
                    Case Else
                        ImageAlign = ContentAlignment.MiddleCenter
                End Select
            End Set
        End Property

        Public Property ToolTipController As ToolTipController

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            If ToolTipController IsNot Nothing AndAlso ToolTip <> "" Then
                ToolTipController.Attach(Me, New ToolTipControlInfo(Me, ToolTip, ToolTipTitle))
            End If
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
            If Appearance.ForeColor <> Color.Empty Then ForeColor = Appearance.ForeColor
            ' Only Far alignment is mapped; Center leaves the label at its default alignment in
            ' this stub, unlike DevExpress.
            If Appearance.TextOptions.HAlignment = HorzAlignment.Far Then TextAlign = ContentAlignment.MiddleRight
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Appearance.Options.UseBackColor Then BackColor = Appearance.BackColor
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A list box that, bound to a list, keeps an item selected, the first one by default.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            SelectFirst()
        End Sub
        Protected Overrides Sub OnDisplayMemberChanged(ByVal e As EventArgs)
            MyBase.OnDisplayMemberChanged(e)
            SelectFirst()
        End Sub
        Protected Overrides Sub OnValueMemberChanged(ByVal e As EventArgs)
            MyBase.OnValueMemberChanged(e)
            SelectFirst()
        End Sub
        Private Sub SelectFirst()
            If DataSource IsNot Nothing AndAlso SelectedIndex < 0 AndAlso Items.Count > 0 Then SelectedIndex = 0
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Appearance.Font IsNot Nothing Then Font = Appearance.Font
        End Sub
    End Class

    ''' <summary>A text box whose EditValue is its text; EditValueChanged follows every change.</summary>
    Public Class TextEdit
        Inherits TextBox
        Private ReadOnly mProperties As RepositoryItemTextEdit

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            mProperties = CreateProperties()
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit(Me)
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return mProperties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                ' The getter always returns the text, so a number set here reads back as a string
                ' and Nothing or DBNull reads back as "", unlike DevExpress, where EditValue keeps
                ' the object that was assigned.
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Properties.Appearance.Font IsNot Nothing Then Font = Properties.Appearance.Font
        End Sub
    End Class

    ''' <summary>A TextEdit with a button at its right end that raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly EndButton As New Button

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            ' One "..." button is shown whatever Properties.Buttons holds, unlike DevExpress,
            ' which draws a button for each entry of that collection.
            EndButton.Text = "..."
            EndButton.Dock = DockStyle.Right
            EndButton.Width = 24
            EndButton.Cursor = Cursors.Default
            AddHandler EndButton.Click, Sub(s, e) PerformButtonClick()
            Controls.Add(EndButton)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Public Sub PerformButtonClick()
            Dim b As EditorButton = If(Properties.Buttons.Count > 0, Properties.Buttons(0), New EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(b))
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list of the DisplayMember of each row of Properties.DataSource. EditValue is the
    ''' chosen row's ValueMember; EditValueChanged follows every change, by the user or by code.
    ''' </summary>
    Public Class LookUpEdit
        Inherits ComboBox
        Private ReadOnly mProperties As RepositoryItemLookUpEdit
        Private ReadOnly Values As New List(Of Object)
        Private mEditValue As Object
        Private Filling As Boolean

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            mProperties = New RepositoryItemLookUpEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return mProperties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                Dim Changed As Boolean = Not Equals(value, mEditValue)
                mEditValue = value
                ShowValue()
                If Changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Sub FillList()
            Filling = True
            Items.Clear()
            Values.Clear()
            Dim Table As DataTable = TryCast(Properties.DataSource, DataTable)
            ' Only a DataTable that has both member columns fills the list; any other source
            ' leaves it empty in this stub, unlike DevExpress, which also binds lists and other
            ' data sources.
            If Table IsNot Nothing AndAlso Table.Columns.Contains(Properties.DisplayMember) AndAlso Table.Columns.Contains(Properties.ValueMember) Then
                For Each r As DataRowView In Table.DefaultView
                    Items.Add(r(Properties.DisplayMember).ToString())
                    Values.Add(r(Properties.ValueMember))
                Next
            End If
            Filling = False
            ShowValue()
        End Sub

        Private Sub ShowValue()
            Filling = True
            SelectedIndex = Values.FindIndex(Function(v) Equals(v, mEditValue))
            Filling = False
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not Filling AndAlso SelectedIndex >= 0 Then EditValue = Values(SelectedIndex)
        End Sub
    End Class

    ''' <summary>A progress bar whose EditValue is its position, kept within Minimum and Maximum.</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar
        Private ReadOnly mProperties As RepositoryItemProgressBar
        Private mEditValue As Object = 0

        Public Sub New()
            mProperties = New RepositoryItemProgressBar(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return mProperties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                mEditValue = value
                Dim Position As Integer = CInt(value)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, Position))
            End Set
        End Property

        Public Shadows Sub Increment(ByVal Amount As Integer)
            EditValue = CInt(mEditValue) + Amount
        End Sub
    End Class

End Namespace
