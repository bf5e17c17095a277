' A small working stand-in for DevExpress.Utils (appearance objects, tooltips, image collections),
' which can't be had here. Appearance settings are stored and raise Changed so owners can map them.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum ToolTipIconType
        None
        Question
        Information
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Private ReadOnly owner As AppearanceObject
        Private _h As HorzAlignment
        Public Sub New(owner As AppearanceObject)
            Me.owner = owner
        End Sub
        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value
                owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Font/colours/alignment of a control part; Nothing/Empty means "not set".</summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _fore As Color = Color.Empty
        Private _back As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions
        Public Event Changed As EventHandler

        Public Sub New()
            TextOptions = New TextOptions(Me)
        End Sub

        ''' <summary>
        ''' Setting Font, ForeColor or BackColor here leaves the matching Options.Use* flag
        ''' unchanged, unlike DevExpress, where assigning one of these values turns its flag on.
        ''' </summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value
                OnChanged()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value
                OnChanged()
            End Set
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Maps the stored values onto a plain control.</summary>
        Public Sub ApplyTo(c As Control)
            If _font IsNot Nothing Then c.Font = _font
            If Not _fore.IsEmpty Then c.ForeColor = _fore
            If Not _back.IsEmpty Then c.BackColor = _back
        End Sub

        Public Function ContentAlignment() As ContentAlignment
            Select Case TextOptions.HAlignment
                Case HorzAlignment.Center : Return Drawing.ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return Drawing.ContentAlignment.MiddleRight
                Case Else : Return Drawing.ContentAlignment.MiddleLeft
            End Select
        End Function

        Public Function HorizontalAlignment() As HorizontalAlignment
            Select Case TextOptions.HAlignment
                Case HorzAlignment.Center : Return Windows.Forms.HorizontalAlignment.Center
                Case HorzAlignment.Far : Return Windows.Forms.HorizontalAlignment.Right
                Case Else : Return Windows.Forms.HorizontalAlignment.Left
            End Select
        End Function
    End Class

    ''' <summary>DisplayFormat / EditFormat: a .NET format string.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class ToolTipItem
        Public Property Text As String = ""
    End Class

    Public Class ToolTipItemCollection
        Inherits List(Of ToolTipItem)
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection

        Public Overrides Function ToString() As String
            Return String.Join(Environment.NewLine, Items.ConvertAll(Function(i) i.Text).ToArray)
        End Function
    End Class

    ''' <summary>Holds the images of an ImageCollection as read from a resource stream: one image
    ''' (PNG/BMP) holding the tiles side by side, each ImageCollection.ImageSize wide.</summary>
    <Serializable>
    Public Class ImageCollectionStreamer
        Public ReadOnly Property Strip As Image

        Public Sub New(stream As IO.Stream)
            Try
                Strip = Image.FromStream(stream)
            Catch ex As ArgumentException
                Strip = Nothing
            End Try
        End Sub
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Images As New List(Of Image)
        Public Property ImageSize As Size = New Size(16, 16)
        Private _stream As ImageCollectionStreamer

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return _stream
            End Get
            Set(value As ImageCollectionStreamer)
                _stream = value
                Images.Clear()
                If value Is Nothing OrElse value.Strip Is Nothing Then Return
                Dim w = Math.Max(1, ImageSize.Width)
                For x = 0 To value.Strip.Width - w Step w
                    Dim b As New Bitmap(w, ImageSize.Height)
                    Using g = Graphics.FromImage(b)
                        g.DrawImage(value.Strip, New Rectangle(0, 0, w, ImageSize.Height), New Rectangle(x, 0, w, Math.Min(ImageSize.Height, value.Strip.Height)), GraphicsUnit.Pixel)
                    End Using
                    Images.Add(b)
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
