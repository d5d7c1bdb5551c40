' Stand-in for the DevExpress utility types (DevExpress.Utils, .LookAndFeel, .Data) that the
' BraleRo forms use. Built on System.Windows.Forms; styling members are plain properties.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType = FormatType.None
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class ToolTipControlInfo
        Public Sub New(ByVal [Object] As Object, ByVal Text As String, ByVal Title As String)
            Me.Object = [Object]
            Me.Text = Text
            Me.Title = Title
        End Sub
        Public Property [Object] As Object
        Public Property Text As String
        Public Property Title As String
    End Class

    Public Class ToolTipControllerGetActiveObjectInfoEventArgs
        Inherits EventArgs
        Public Sub New(ByVal SelectedControl As Control, ByVal ControlMousePosition As Point, ByVal Info As ToolTipControlInfo)
            Me.SelectedControl = SelectedControl
            Me.ControlMousePosition = ControlMousePosition
            Me.Info = Info
        End Sub
        Public ReadOnly Property SelectedControl As Control
        Public ReadOnly Property ControlMousePosition As Point
        Public Property Info As ToolTipControlInfo
    End Class

    Public Delegate Sub ToolTipControllerGetActiveObjectInfoEventHandler(ByVal sender As Object, ByVal e As ToolTipControllerGetActiveObjectInfoEventArgs)

    ''' <summary>
    ''' Shows hints for the controls that name it as their ToolTipController: a control's own hint,
    ''' or the one a GetActiveObjectInfo handler gives for the point under the mouse.
    ''' </summary>
    Public Class ToolTipController
        Inherits Component

        Private ReadOnly Tip As New ToolTip
        Private ReadOnly StaticInfo As New Dictionary(Of Control, ToolTipControlInfo)
        Private ShownObject As Object

        Public Event GetActiveObjectInfo As ToolTipControllerGetActiveObjectInfoEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceTitle As New AppearanceObject
        Public Property ImageIndex As Integer
        Public Property ImageList As ImageList
        Public Property Rounded As Boolean
        Public Property RoundRadius As Integer
        Public Property ShowBeak As Boolean

        ''' <summary>Starts watching the mouse over Control; Info is its own hint, if it has one.</summary>
        Public Sub Attach(ByVal Control As Control, Optional ByVal Info As ToolTipControlInfo = Nothing)
            If Not StaticInfo.ContainsKey(Control) Then
                AddHandler Control.MouseMove, Sub(s, e) ShowFor(Control, e.Location)
                AddHandler Control.MouseLeave, Sub(s, e) HideHint(Control)
                AddHandler Control.MouseDown, Sub(s, e) HideHint(Control)
            End If
            StaticInfo(Control) = Info
        End Sub

        ''' <summary>Asks the handlers for the hint at Position in Control and shows it, or hides the hint.</summary>
        Public Function ShowFor(ByVal Control As Control, ByVal Position As Point) As ToolTipControlInfo
            Dim Info As ToolTipControlInfo = Nothing
            StaticInfo.TryGetValue(Control, Info)
            Dim e As New ToolTipControllerGetActiveObjectInfoEventArgs(Control, Position, Info)
            RaiseEvent GetActiveObjectInfo(Me, e)
            If e.Info Is Nothing Then
                HideHint(Control)
            ElseIf Not Equals(e.Info.Object, ShownObject) Then
                ShownObject = e.Info.Object
                Tip.ToolTipTitle = If(e.Info.Title, "")
                Tip.Show(e.Info.Text, Control, Position.X + 12, Position.Y + 18)
            End If
            Return e.Info
        End Function

        Private Sub HideHint(ByVal Control As Control)
            If ShownObject Is Nothing Then Return
            ShownObject = Nothing
            Tip.Hide(Control)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

End Namespace
