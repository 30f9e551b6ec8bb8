' Sets up the main form and, on an explicit dispose, closes BR, BW and then FS before releasing
' the designer components and the base form.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In VB the bound 3 is the upper index, so this array holds four elements.
    ''' </summary>
    Dim PlayerStatistics(3) As Statistics
    Dim MyListBox As New ListBoxIcon
    Dim MyComboBox As New ComboIcon

    Dim playlen As Integer = 360

    Public Sub New()
        Application.EnableVisualStyles()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finalizer calls pass False and skip these closes, touching only the base class.
        If disposing Then
            If Not BR Is Nothing Then
                BR.Close()
            End If
            If Not BW Is Nothing Then
                BW.Close()
            End If
            If Not FS Is Nothing Then
                FS.Close()
            End If
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
