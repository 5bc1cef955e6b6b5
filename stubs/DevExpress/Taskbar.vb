' Stand-in for DevExpress.Utils.Taskbar and DevExpress.Utils.Taskbar.Core (the DevExpress WinForms suite's
' Windows task bar button helper: progress and overlay icon). Own code written from the callers.
' There is no Windows task bar here: the values are stored and read back, nothing is drawn.

Imports System.ComponentModel

Namespace DevExpress.Utils.Taskbar.Core

    Public Enum TaskbarButtonProgressMode
        NoProgress = 0
        Indeterminate = 1
        Normal = 2
    End Enum

End Namespace

Namespace DevExpress.Utils.Taskbar

    ''' <summary>The task bar button of the form in ParentControl: its progress state and overlay image.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class TaskbarAssistant
        Inherits Component

        Public Property ParentControl As Control
        Public Property ProgressMode As Core.TaskbarButtonProgressMode = Core.TaskbarButtonProgressMode.NoProgress
        Public Property ProgressCurrentValue As Integer
        Public Property OverlayIcon As Image

        ''' <summary>Would redraw the task bar button.</summary>
        Public Sub Refresh()
        End Sub
    End Class

End Namespace
