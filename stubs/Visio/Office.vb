' Stand-in for the Office command bars (Microsoft.Office.Core) and OLE picture type (stdole) that the add-in's menu button uses.
Imports System.Collections.Generic

Namespace Microsoft.Office.Core

    Public Enum MsoControlType
        msoControlButton = 1
    End Enum

    Public Enum MsoButtonStyle
        msoButtonIconAndCaption = 3
    End Enum

    Public Class CommandBars
        Private ReadOnly _menuBar As New CommandBar()

        ' The menu bar holds one popup (the first menu), as Visio's does.
        Friend Sub New(app As Object)
            _menuBar.Controls.App = app
            Dim popup As New CommandBarPopup()
            popup.Controls.App = app
            _menuBar.Controls.List.Add(popup)
        End Sub

        Public ReadOnly Property ActiveMenuBar As CommandBar
            Get
                Return _menuBar
            End Get
        End Property

        ''' <summary>
        ''' This stub ignores Id and searches only buttons, so it returns the first button whose Tag
        ''' matches, or any button when Tag is omitted; Office's FindControl also filters on Id.
        ''' </summary>
        Public Function FindControl(Optional Type As Object = Nothing, Optional Id As Object = Nothing, Optional Tag As Object = Nothing) As CommandBarControl
            For Each b In Buttons()
                If (Type Is Nothing OrElse CInt(Type) = MsoControlType.msoControlButton) AndAlso (Tag Is Nothing OrElse b.Tag = CStr(Tag)) Then Return b
            Next
            Return Nothing
        End Function

        ' All buttons on the menu bar and its popups.
        Friend Function Buttons() As List(Of CommandBarButton)
            Dim result As New List(Of CommandBarButton)
            Dim todo As New List(Of CommandBarControl)(_menuBar.Controls.List)
            While todo.Count > 0
                Dim c = todo(0)
                todo.RemoveAt(0)
                If TypeOf c Is CommandBarButton Then result.Add(DirectCast(c, CommandBarButton))
                If TypeOf c Is CommandBarPopup Then todo.AddRange(DirectCast(c, CommandBarPopup).Controls.List)
            End While
            Return result
        End Function
    End Class

    Public Class CommandBar
        Private ReadOnly _controls As New CommandBarControls()

        Public ReadOnly Property Controls As CommandBarControls
            Get
                Return _controls
            End Get
        End Property
    End Class

    Public Class CommandBarControls
        Friend App As Object
        Friend ReadOnly List As New List(Of CommandBarControl)

        Public Function Item(index As Object) As CommandBarControl
            ' This stub accepts only a 1-based number, whereas Office's Item also takes a
            ' control's caption.
            Return List(CInt(index) - 1)
        End Function

        Public Function Add(Optional Type As Object = Nothing, Optional Id As Object = Nothing, Optional Parameter As Object = Nothing,
                            Optional Before As Object = Nothing, Optional Temporary As Object = Nothing) As CommandBarControl
            ' This stub ignores Type and always adds a button, whereas Office adds a popup for
            ' msoControlPopup.
            Dim b As New CommandBarButton()
            b.Owner = Me
            b.App = App
            List.Insert(If(Before Is Nothing, List.Count, Math.Min(CInt(Before) - 1, List.Count)), b)
            Return b
        End Function
    End Class

    Public Class CommandBarControl
    End Class

    Public Class CommandBarPopup
        Inherits CommandBarControl
        Private ReadOnly _controls As New CommandBarControls()

        Public ReadOnly Property Controls As CommandBarControls
            Get
                Return _controls
            End Get
        End Property
    End Class

    Public Class CommandBarButton
        Inherits CommandBarControl
        Public Event Click(Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
        Friend Owner As CommandBarControls
        Friend App As Object

        Public Property Caption As String

        Public Property Style As MsoButtonStyle
        Public Property TooltipText As String
        Public Property FaceId As Integer
        Public Property Picture As stdole.IPictureDisp
        Public Property Visible As Boolean
        Public Property Tag As String = ""

        Public ReadOnly Property Application As Object
            Get
                Return App
            End Get
        End Property

        Public Sub Delete()
            Owner.List.Remove(Me)
        End Sub

        ' The user clicks the button.
        Friend Sub DoClick()
            Dim cancel = False
            RaiseEvent Click(Me, cancel)
        End Sub
    End Class

End Namespace

Namespace stdole
    Public Interface IPictureDisp
    End Interface
End Namespace
