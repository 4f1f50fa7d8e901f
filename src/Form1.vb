''' <summary>
''' Restores the window's saved position and client size when it loads and stores the current ones
''' back when it closes.
''' </summary>
Public Class Form1
    Inherits Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Location = My.Settings.mylocation
        ClientSize = My.Settings.mycs
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.mylocation = Location
        My.Settings.mycs = ClientSize
    End Sub
End Class
