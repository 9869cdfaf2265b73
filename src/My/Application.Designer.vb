Option Strict On
Option Explicit On


Namespace My

    'The program starts here: the compiler's My.Application runs it, and it ends when
    'frmCalculator closes (ShutdownMode.AfterMainFormCloses).
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZenveRex.frmCalculator
        End Sub
    End Class
End Namespace
