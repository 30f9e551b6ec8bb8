''' <summary>
''' A ComboBox that draws each item's image from ImageList before its text.
''' </summary>
Public Class ComboIcon
    Inherits ComboBox

    Public Property ImageList As ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then ListBoxIcon.DrawIconItem(e, ImageList, Items(e.Index).Text, Items(e.Index).ImageIndex)
        MyBase.OnDrawItem(e)
    End Sub
End Class

Public Class ComboBoxIconItem
    Inherits ListBoxIconItem

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        MyBase.New(text, imageIndex)
    End Sub
End Class
