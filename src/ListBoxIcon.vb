''' <summary>
''' A ListBox that draws each item's image from ImageList before its text.
''' </summary>
Public Class ListBoxIcon
    Inherits ListBox

    Public Property ImageList As ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then DrawIconItem(e, ImageList, Items(e.Index).Text, Items(e.Index).ImageIndex)
        MyBase.OnDrawItem(e)
    End Sub

    ''' <summary>
    ''' Draws the image (none for -1) and then the text; ComboIcon draws its items the same way.
    ''' </summary>
    Friend Shared Sub DrawIconItem(ByVal e As DrawItemEventArgs, ByVal images As ImageList, ByVal text As String, ByVal imageIndex As Integer)
        Dim left As Integer = e.Bounds.Left
        If images IsNot Nothing AndAlso imageIndex >= 0 AndAlso imageIndex < images.Images.Count Then
            images.Draw(e.Graphics, left, e.Bounds.Top, imageIndex)
            left += images.ImageSize.Width + 2
        End If
        Using brush As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(text, e.Font, brush, left, e.Bounds.Top)
        End Using
    End Sub
End Class

Public Class ListBoxIconItem
    Public Text As String
    Public ImageIndex As Integer

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        Me.Text = text
        Me.ImageIndex = imageIndex
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
