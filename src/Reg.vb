''' <summary>
''' Stand-in for the registration dialog of an unregistered install. The registration can't be
''' verified here, so this dialog always refuses: it registers nobody, writes no AX_Iniex.dll and
''' sets reg_close, so Principale closes on its first activation.
''' </summary>
Public Class Reg

    Private Sub Reg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reg_close = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
