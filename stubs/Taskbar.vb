' Stand-in for Microsoft.WindowsAPICodePack.Taskbar (not served here): the Windows taskbar is part
' of the host shell, which this machine does not have. The progress state and jump list are taken
' and nothing is shown.
Namespace Global.Microsoft.WindowsAPICodePack.Taskbar

    Public Enum TaskbarProgressBarState
        NoProgress
        Indeterminate
    End Enum

    Public Class TaskbarManager

        Public Shared ReadOnly Property Instance As New TaskbarManager

        Public Sub SetProgressState(ByVal state As TaskbarProgressBarState)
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

        Public Sub New(ByVal name As String)
        End Sub

        Public Sub AddJumpListItems(ByVal ParamArray links As JumpListLink())
        End Sub
    End Class

    Public Class JumpList

        Public Shared Function CreateJumpList() As JumpList
            Return New JumpList
        End Function

        Public Sub ClearAllUserTasks()
        End Sub

        Public Sub AddCustomCategories(ByVal ParamArray categories As JumpListCustomCategory())
        End Sub

        Public Sub Refresh()
        End Sub
    End Class

End Namespace
