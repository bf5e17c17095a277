' A small working stand-in for DevExpress.LookAndFeel (skins), which can't be had here. A skin name is
' only stored: the program never reads it back, and the plain WinForms look stays.
Imports System.ComponentModel

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
