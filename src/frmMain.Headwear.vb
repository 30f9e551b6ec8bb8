' Two radio-button handlers copy a checked option into the headwear combo box, selecting the
' matching zero-based item (option 3 sets index 2, option 4 sets index 3).
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Headwear"
    Private WithEvents txtPlayerID As System.Windows.Forms.TextBox

    Public Sub RadioButton3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unchecking a button also raises this event; that case is ignored, so the combo selection
        ' stays unchanged.
        If radioButton3.Checked Then
            cboheadwear.SelectedIndex = 2
        End If
    End Sub

    Public Sub RadioButton4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If radioButton4.Checked Then
            cboheadwear.SelectedIndex = 3
        End If
    End Sub


#End Region

End Class
