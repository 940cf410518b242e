Public Class frmShutdown

    ''' <summary>
    ''' Shown after a finished run when "shut down the computer after execution" is ticked: the
    ''' system's shutdown command is given a minute before it stops the computer.
    ''' </summary>
    Private Sub frmShutdown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Shell("shutdown -s -t 60", AppWinStyle.Hide)
    End Sub
End Class
