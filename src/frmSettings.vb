''' <summary>
''' OK saves settings through frmMain's default instance before closing this form; Cancel closes
''' without saving.
''' </summary>
Public Class frmSettings
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click

        frmMain.savesettings()

        Me.Close()
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
End Class
