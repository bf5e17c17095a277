''' <summary>
''' AST01 Check Asset, opened by mnuAST01: the stock-check screen that AST01_OFFLINE was made
''' from and that does the same check. It gives mnuAST01 back when it closes.
''' </summary>
Public Class AST01
    Inherits AST01_OFFLINE

    Private Sub AST01_Closed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        My.Forms.main.mnuAST01.Enabled = True
    End Sub

End Class
