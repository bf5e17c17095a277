''' <summary>
''' AST01 Check Asset, opened by mnuAST01: the stock-check screen that AST01_OFFLINE was made
''' from and that does the same check. It gives mnuAST01 back when it closes, and only that item.
''' </summary>
Public Class AST01
    Inherits AST01_OFFLINE

    Protected Overrides Sub AST01_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        My.Forms.main.mnuAST01.Enabled = True
    End Sub

End Class
