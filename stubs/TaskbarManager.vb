' Stand-in for the taskbar class of the Windows API Code Pack, which no registry here serves and
' which needs a Windows taskbar that this machine lacks. It takes the progress and shows it
' nowhere; the form's own progress bar and label show it.
Namespace Global.Microsoft.WindowsAPICodePack.Taskbar

    Public Class TaskbarManager
        Public Shared ReadOnly Property Instance As New TaskbarManager

        Public Sub SetProgressValue(currentValue As Integer, maximumValue As Integer)
        End Sub
    End Class
End Namespace
