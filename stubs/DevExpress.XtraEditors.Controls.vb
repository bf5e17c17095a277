' A small working stand-in for DevExpress.XtraEditors.Controls and .Mask (editor buttons, lookup columns,
' radio items, item collections, event args, enums), which can't be had here.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' This stub declares only five kinds, whereas DevExpress's own ButtonPredefines has many more,
    ''' such as Close, OK, Plus or Delete, so code that names one of those will not compile against
    ''' it.
    ''' </summary>
    Public Enum ButtonPredefines
        Glyph
        Combo
        Ellipsis
        SpinUp
        SpinDown
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum ProgressViewStyle
        Broken
        Solid
    End Enum

    Public Enum StyleIndeterminate
        Inactive
        Unchecked
        Checked
    End Enum

    ''' <summary>A list that tells its owner when it changes.</summary>
    Public Class NotifyCollection(Of T)
        Inherits Collection(Of T)
        Public Event Changed As EventHandler

        Public Sub AddRange(values As T())
            For Each v In values
                Items.Add(v)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Combo
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property IsLeft As Boolean
        Public Property ImageAlignment As Utils.HorzAlignment
        Public Property Image As Image

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean, imageAlignment As Utils.HorzAlignment, image As Image)
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
            Me.ImageAlignment = imageAlignment
            Me.Image = image
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyCollection(Of EditorButton)
    End Class

    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String, caption As String, width As Integer)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits NotifyCollection(Of LookUpColumnInfo)
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String

        Public Sub New()
        End Sub

        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyCollection(Of RadioGroupItem)
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyCollection(Of Object)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTime
        Numeric
        RegEx
        Regular
        Simple
    End Enum

    Public Enum AutoCompleteType
        [Default]
        None
        Strong
        Optimistic
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean = True
        Public Property AutoComplete As AutoCompleteType
    End Class

End Namespace
