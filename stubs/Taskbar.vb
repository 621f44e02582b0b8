' Stand-in for Microsoft.WindowsAPICodePack.Taskbar (not served here): the Windows taskbar is part
' of the host shell, which this machine does not have. The progress state and jump list are taken
' and kept, and nothing is shown.
Namespace Global.Microsoft.WindowsAPICodePack.Taskbar

    Public Enum TaskbarProgressBarState
        NoProgress
        Indeterminate
    End Enum

    Public Class TaskbarManager

        Public Shared ReadOnly Property Instance As New TaskbarManager

        Private state As TaskbarProgressBarState

        Public Sub SetProgressState(ByVal state As TaskbarProgressBarState)
            Me.state = state
        End Sub
    End Class

    Public Class JumpListLink

        Public Sub New(ByVal path As String, ByVal title As String)
            Me.Title = title
        End Sub

        Public Property Title As String
        Public Property Arguments As String
    End Class

    Public Class JumpListCustomCategory

        Private ReadOnly items As New List(Of JumpListLink)

        Public Sub New(ByVal name As String)
        End Sub

        Public Sub AddJumpListItems(ByVal ParamArray links As JumpListLink())
            items.AddRange(links)
        End Sub
    End Class

    Public Class JumpList

        Private ReadOnly categories As New List(Of JumpListCustomCategory)

        Public Shared Function CreateJumpList() As JumpList
            Return New JumpList
        End Function

        Public Sub ClearAllUserTasks()
        End Sub

        Public Sub AddCustomCategories(ByVal ParamArray categories As JumpListCustomCategory())
            Me.categories.AddRange(categories)
        End Sub

        Public Sub Refresh()
        End Sub
    End Class

End Namespace
