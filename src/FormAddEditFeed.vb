' Blocks the quote key and the 4 key while the user types the feed name.
Imports System.Windows.Forms

Public Class FormAddEditFeed

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.OemQuotes Or e.KeyCode = Keys.D4 Then
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
