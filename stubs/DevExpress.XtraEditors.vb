' A small working stand-in for the DevExpress.XtraEditors controls, which can't be had here. Each editor is
' a plain WinForms control; its Properties object (DevExpress.XtraEditors.Repository) is mapped onto it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Friend Module EditorHelper
        Private ReadOnly tips As New ToolTip

        Public Sub SetTip(c As Control, text As String)
            tips.SetToolTip(c, text)
        End Sub

        ''' <summary>Enter moves to the next control when the editor's EnterMoveNextControl is set.</summary>
        Public Sub EnterMove(c As Control, e As KeyEventArgs, enabled As Boolean)
            If Not enabled OrElse e.Handled OrElse e.KeyCode <> Keys.Enter OrElse c.Parent Is Nothing Then Return
            Dim top = If(CType(c.FindForm(), Control), c.Parent)
            top.SelectNextControl(c, True, True, True, True)
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        Public Sub ApplyLook(c As Control, p As RepositoryItem)
            p.Appearance.ApplyTo(c)
        End Sub
    End Module

    ''' <summary>A single-line text box with the mask, format and behaviour settings of Properties.</summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _props As New RepositoryItemTextEdit
        Private _tip As SuperToolTip
        Private _toolTip As String = ""
        Private _formatting As Boolean
        Public Property EnterMoveNextControl As Boolean
        Public Property ToolTipIconType As ToolTipIconType

        Public Sub New()
            AddHandler _props.Changed, AddressOf ApplyProperties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property

        ''' <summary>
        ''' In this stub EditValue is always the box's text, so a number or date set into it reads
        ''' back as a string, and Nothing or DBNull reads back as an empty string; DevExpress
        ''' TextEdit keeps the object that was set as its EditValue.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _tip
            End Get
            Set(value As SuperToolTip)
                _tip = value
                SetTip(Me, If(value Is Nothing, "", value.ToString))
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(value As String)
                _toolTip = value
                SetTip(Me, value)
            End Set
        End Property

        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            MyBase.ReadOnly = _props.ReadOnly
            If _props.ReadOnly AndAlso _props.Appearance.BackColor.IsEmpty Then BackColor = SystemColors.Window
            ' A MaxLength of zero or less caps the text at the TextBox default of 32767 characters
            ' here, whereas DevExpress treats a MaxLength of zero as no limit.
            MaxLength = If(_props.MaxLength > 0, _props.MaxLength, 32767)
            PasswordChar = _props.PasswordChar
            CharacterCasing = _props.CharacterCasing
            ApplyLook(Me, _props)
            TextAlign = _props.Appearance.HorizontalAlignment()
            BorderStyle = If(_props.BorderStyle = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.Fixed3D)
            ShowFormatted()
        End Sub

        ''' <summary>Shows the text with its display format or numeric mask, e.g. 1250.5 as 1,250.500.</summary>
        Private Sub ShowFormatted()
            If _formatting Then Return
            Dim f = _props.FormatText(MyBase.Text)
            If f = MyBase.Text Then Return
            _formatting = True
            MyBase.Text = f
            _formatting = False
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not Focused Then ShowFormatted()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ShowFormatted()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not _props.AllowsChar(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EnterMove(Me, e, EnterMoveNextControl)
        End Sub
    End Class

    ''' <summary>A multi-line text box.</summary>
    Public Class MemoExEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New RepositoryItemMemoExEdit
        Private _tip As SuperToolTip

        Public Sub New()
            ' This stub edits the memo in place as a multi-line text box, whereas DevExpress
            ' MemoExEdit is a one-line editor that opens the memo text in a drop-down window.
            Multiline = True
            AcceptsReturn = True
            AddHandler Properties.Changed, Sub() MaxLength = If(Properties.MaxLength > 0, Properties.MaxLength, 32767)
        End Sub

        Public Property SuperTip As SuperToolTip
            Get
                Return _tip
            End Get
            Set(value As SuperToolTip)
                _tip = value
                SetTip(Me, If(value Is Nothing, "", value.ToString))
            End Set
        End Property
    End Class

    ''' <summary>A drop-down list over Properties.DataSource, showing the two Columns of each row.</summary>
    Public Class LookUpEdit
        Inherits ComboBox

        Private ReadOnly _props As New RepositoryItemLookUpEdit
        Private _value As Object
        Private _filling As Boolean
        Public Property EnterMoveNextControl As Boolean
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
            AddHandler _props.Changed, AddressOf Rebuild
        End Sub

        Public ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return _props
            End Get
        End Property

        Private Sub Rebuild(sender As Object, e As EventArgs)
            _filling = True
            Items.Clear()
            For Each r In _props.Rows()
                Items.Add(r)
            Next
            ShowValue()
            _filling = False
            ApplyLook(Me, _props)
            Dim w = 0
            For Each c In _props.Columns
                w += If(c.Width > 0, c.Width, 60)
            Next
            DropDownWidth = Math.Max(Width, w)
        End Sub

        Private Sub ShowValue()
            Dim r = _props.FindRow(_value)
            Dim i = If(r Is Nothing, -1, Items.IndexOf(r))
            If i <> SelectedIndex Then
                Dim was = _filling
                _filling = True
                SelectedIndex = i
                _filling = was
            End If
            Invalidate()
        End Sub

        ''' <summary>The ValueMember value of the selected row, or Nothing.</summary>
        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                If IsDBNull(value) Then value = Nothing
                Dim changed = Not Object.Equals(value, _value)
                _value = value
                ShowValue()
                If changed AndAlso Not _props.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The DisplayMember text of the selected row; setting it selects the row with that text.</summary>
        Public Overrides Property Text As String
            Get
                Dim r = _props.FindRow(_value)
                If r Is Nothing Then Return If(_value Is Nothing, _props.NullText, _value.ToString)
                Return Convert.ToString(_props.Cell(r, _props.DisplayMember))
            End Get
            Set(value As String)
                Dim r = _props.FindRow(value, True)
                EditValue = If(r Is Nothing, Nothing, _props.Cell(r, _props.ValueMember))
            End Set
        End Property

        Public Sub ClosePopup()
            If DroppedDown Then DroppedDown = False
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            If Items.Count <> _props.Rows().Count Then Rebuild(Me, e)
            MyBase.OnDropDown(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If Not _filling AndAlso SelectedIndex >= 0 Then
                EditValue = _props.Cell(CType(Items(SelectedIndex), DataRow), _props.ValueMember)
            End If
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EnterMove(Me, e, EnterMoveNextControl)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            Dim fore = If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, ForeColor)
            If Not Enabled Then fore = SystemColors.GrayText
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            If e.Index < 0 OrElse (e.State And DrawItemState.ComboBoxEdit) <> 0 Then
                TextRenderer.DrawText(e.Graphics, Text, Font, e.Bounds, fore, flags)
                Return
            End If
            Dim row = CType(Items(e.Index), DataRow)
            Dim total = 0
            For Each c In _props.Columns
                total += If(c.Width > 0, c.Width, 60)
            Next
            Dim x = e.Bounds.X
            For Each c In _props.Columns
                Dim w = CInt(e.Bounds.Width * If(c.Width > 0, c.Width, 60) / Math.Max(1, total))
                TextRenderer.DrawText(e.Graphics, Convert.ToString(_props.Cell(row, c.FieldName)), Font, New Rectangle(x + 2, e.Bounds.Y, w - 4, e.Bounds.Height), fore, flags)
                x += w
            Next
        End Sub
    End Class

    ''' <summary>A list of Properties.Items; editable only with TextEditStyle Standard.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly _props As New RepositoryItemComboBox
        Private _value As Object
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            AddHandler _props.Changed, AddressOf ApplyProperties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _props
            End Get
        End Property

        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            DropDownStyle = If(_props.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            ApplyLook(Me, _props)
            Dim same = Items.Count = _props.Items.Count
            For i = 0 To Items.Count - 1
                If same AndAlso Not Object.Equals(Items(i), _props.Items(i)) Then same = False
            Next
            If same Then Return
            Items.Clear()
            Items.AddRange(_props.Items.ToArray)
            If _value IsNot Nothing Then EditValue = _value
        End Sub

        ''' <summary>The chosen item; a value that is not among the Items is kept and shown as Text.</summary>
        Public Property EditValue As Object
            Get
                If SelectedIndex >= 0 Then Return Items(SelectedIndex)
                Return If(DropDownStyle = ComboBoxStyle.DropDown, MyBase.Text, _value)
            End Get
            Set(value As Object)
                _value = value
                Dim i = If(value Is Nothing, -1, Items.IndexOf(value))
                SelectedIndex = i
                If i < 0 AndAlso DropDownStyle = ComboBoxStyle.DropDown Then MyBase.Text = Convert.ToString(value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If SelectedIndex < 0 AndAlso DropDownStyle = ComboBoxStyle.DropDownList Then Return Convert.ToString(_value)
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If SelectedIndex >= 0 Then _value = Items(SelectedIndex)
            If Not _props.IsLoading Then MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EnterMove(Me, e, EnterMoveNextControl)
        End Sub
    End Class

    ''' <summary>One radio button per Properties.Items entry; EditValue is the chosen item's Value.</summary>
    Public Class RadioGroup
        Inherits Panel

        Private ReadOnly _props As New RepositoryItemRadioGroup
        Private ReadOnly _buttons As New List(Of RadioButton)
        Private _index As Integer = -1
        Private _value As Object
        Private _tip As SuperToolTip
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            AddHandler _props.Changed, AddressOf ApplyProperties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _props
            End Get
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _tip
            End Get
            Set(value As SuperToolTip)
                _tip = value
                SetTip(Me, If(value Is Nothing, "", value.ToString))
            End Set
        End Property

        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            ApplyLook(Me, _props)
            If _buttons.Count = _props.Items.Count Then
                For i = 0 To _buttons.Count - 1
                    _buttons(i).Text = _props.Items(i).Description
                Next
                Return
            End If
            For Each b In _buttons
                Controls.Remove(b)
                b.Dispose()
            Next
            _buttons.Clear()
            For Each it In _props.Items
                Dim b As New RadioButton With {.Text = it.Description, .AutoCheck = True}
                AddHandler b.CheckedChanged, AddressOf ButtonChecked
                _buttons.Add(b)
                Controls.Add(b)
            Next
            LayoutButtons()
            _index = -1
            If _value IsNot Nothing Then EditValue = _value
        End Sub

        Private Sub LayoutButtons()
            Dim n = _buttons.Count
            If n = 0 Then Return
            Dim r = ClientRectangle
            Dim vertical = r.Height >= n * 22
            For i = 0 To n - 1
                If vertical Then
                    _buttons(i).SetBounds(r.X + 4, r.Y + i * r.Height \ n, r.Width - 6, r.Height \ n)
                Else
                    _buttons(i).SetBounds(r.X + 4 + i * r.Width \ n, r.Y, r.Width \ n - 4, r.Height)
                End If
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutButtons()
        End Sub

        Private Sub ButtonChecked(sender As Object, e As EventArgs)
            Dim b = CType(sender, RadioButton)
            If b.Checked Then SelectedIndex = _buttons.IndexOf(b)
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= _props.Items.Count Then value = -1
                If value = _index Then Return
                _index = value
                _value = If(value < 0, Nothing, _props.Items(value).Value)
                For i = 0 To _buttons.Count - 1
                    _buttons(i).Checked = (i = value)
                Next
                If Not _props.IsLoading Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                For i = 0 To _props.Items.Count - 1
                    If Object.Equals(Convert.ToString(_props.Items(i).Value), Convert.ToString(value)) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _props As New RepositoryItemCheckEdit

        Public Sub New()
            AddHandler _props.Changed, Sub()
                                      Text = _props.Caption
                                      ApplyLook(Me, _props)
                                  End Sub
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _props
            End Get
        End Property

        ''' <summary>Set through CheckState, so CheckStateChanged fires when code changes it too.</summary>
        Public Shadows Property Checked As Boolean
            Get
                Return MyBase.Checked
            End Get
            Set(value As Boolean)
                CheckState = If(value, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
            End Set
        End Property
    End Class

    ''' <summary>An up/down number box clamped to Properties.MinValue..MaxValue.</summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Private ReadOnly _props As New RepositoryItemSpinEdit
        Private _tip As SuperToolTip
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            Maximum = Decimal.MaxValue
            AddHandler _props.Changed, AddressOf ApplyProperties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return _props
            End Get
        End Property

        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            ' When MinValue and MaxValue are equal, as both are zero by default, this stub keeps
            ' NumericUpDown's lower bound of 0, so negative values are clamped to 0; DevExpress
            ' SpinEdit treats equal limits as no range limit at all.
            If _props.MaxValue > _props.MinValue Then
                Maximum = _props.MaxValue
                Minimum = _props.MinValue
            End If
            DecimalPlaces = If(_props.IsFloatValue, 2, 0)
            ApplyLook(Me, _props)
        End Sub

        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(v As Decimal)
                MyBase.Value = Math.Min(Maximum, Math.Max(Minimum, v))
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then Value = CDec(v)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _tip
            End Get
            Set(value As SuperToolTip)
                _tip = value
                SetTip(Me, If(value Is Nothing, "", value.ToString))
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EnterMove(Me, e, EnterMoveNextControl)
        End Sub
    End Class

    ''' <summary>A text box with the buttons of Properties.Buttons at its right side.</summary>
    Public Class ButtonEdit
        Inherits UserControl

        Protected ReadOnly Box As New TextBox With {.Dock = DockStyle.Fill}
        Private ReadOnly _props As RepositoryItemButtonEdit
        Private ReadOnly _buttons As New List(Of Button)
        Public Property EnterMoveNextControl As Boolean
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub

        Protected Sub New(p As RepositoryItemButtonEdit)
            _props = p
            Controls.Add(Box)
            Height = Box.PreferredHeight
            AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Box.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Box.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler Box.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler Box.Click, Sub(s, e) OnClick(e)
            AddHandler Box.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler p.Changed, AddressOf ApplyProperties
        End Sub

        Public ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return _props
            End Get
        End Property

        Private Sub ApplyProperties(sender As Object, e As EventArgs)
            Box.ReadOnly = _props.ReadOnly OrElse _props.TextEditStyle <> TextEditStyles.Standard
            If _props.Appearance.Font IsNot Nothing Then Font = _props.Appearance.Font
            If Not _props.Appearance.ForeColor.IsEmpty Then Box.ForeColor = _props.Appearance.ForeColor
            For Each b In _buttons
                Controls.Remove(b)
                b.Dispose()
            Next
            _buttons.Clear()
            For Each eb In _props.Buttons
                If Not eb.Visible Then Continue For
                Dim b As New Button With {.Dock = If(eb.IsLeft, DockStyle.Left, DockStyle.Right), .Width = If(eb.Width > 0, eb.Width, 22),
                    .Image = eb.Image, .Enabled = eb.Enabled, .TabStop = False, .FlatStyle = FlatStyle.Flat,
                    .Text = If(eb.Image IsNot Nothing, "", If(eb.Caption <> "", eb.Caption, If(eb.Kind = ButtonPredefines.Combo, "▼", "...")))}
                b.FlatAppearance.BorderSize = 0
                Dim this = eb
                AddHandler b.Click, Sub() OnButtonClick(this)
                _buttons.Add(b)
                Controls.Add(b)
            Next
            Box.BringToFront()
            Height = Box.PreferredHeight
        End Sub

        Protected Overridable Sub OnButtonClick(button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(value As String)
                Box.Text = value
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Box.Text
            End Get
            Set(value As Object)
                Box.Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                Box.BackColor = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
                Box.ForeColor = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return Box.Focus()
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Box.Focus()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EnterMove(Me, e, EnterMoveNextControl)
        End Sub
    End Class

    ''' <summary>A text box whose button drops down Properties.PopupControl below it.</summary>
    Public Class PopupContainerEdit
        Inherits ButtonEdit

        Public Event Popup As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemPopupContainerEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Sub OnButtonClick(button As EditorButton)
            ShowPopup()
        End Sub

        Public Sub ShowPopup()
            Dim pc = Properties.PopupControl
            Dim host = FindForm()
            If pc Is Nothing OrElse host Is Nothing Then Return
            If pc.Parent IsNot host Then pc.Parent = host
            pc.Location = host.PointToClient(PointToScreen(New Point(0, Height)))
            pc.Visible = True
            pc.BringToFront()
            RaiseEvent Popup(Me, EventArgs.Empty)
        End Sub

        Public Sub ClosePopup()
            If Properties.PopupControl IsNot Nothing Then Properties.PopupControl.Visible = False
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then ClosePopup()
            If e.KeyCode = Keys.F4 OrElse e.Alt AndAlso e.KeyCode = Keys.Down Then ShowPopup()
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>The panel a PopupContainerEdit shows; hidden until then.</summary>
    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Shows an image scaled to fit.</summary>
    Public Class PictureEdit
        Inherits PictureBox

        Public ReadOnly Property Properties As New RepositoryItemPictureEdit

        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
            AddHandler Properties.Changed, Sub()
                                               If Not Properties.Appearance.BackColor.IsEmpty Then BackColor = Properties.Appearance.BackColor
                                               BorderStyle = If(Properties.BorderStyle = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
                                           End Sub
        End Sub

        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                If TypeOf value Is Byte() Then
                    Image = Image.FromStream(New IO.MemoryStream(CType(value, Byte())))
                Else
                    Image = TryCast(value, Image)
                End If
            End Set
        End Property
    End Class

    ''' <summary>A bar drawn between Properties.Minimum and Maximum, with an optional percentage.</summary>
    Public Class ProgressBarControl
        Inherits Control

        Public ReadOnly Property Properties As New RepositoryItemProgressBar
        Private _pos As Integer

        Public Sub New()
            DoubleBuffered = True
            Height = 18
        End Sub

        Public Property Position As Integer
            Get
                Return _pos
            End Get
            Set(value As Integer)
                _pos = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value))
                Invalidate()
            End Set
        End Property

        Public Sub PerformStep()
            Position = _pos + Properties.Step
        End Sub

        Public Sub Increment(value As Integer)
            Position = _pos + value
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r = ClientRectangle
            r.Width -= 1
            r.Height -= 1
            e.Graphics.FillRectangle(SystemBrushes.Window, r)
            Dim span = Math.Max(1, Properties.Maximum - Properties.Minimum)
            Dim frac = Math.Max(0, Math.Min(1, (_pos - Properties.Minimum) / span))
            e.Graphics.FillRectangle(SystemBrushes.Highlight, r.X + 1, r.Y + 1, CInt((r.Width - 1) * frac), r.Height - 1)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
            If Properties.ShowTitle Then
                Dim t = If(Properties.PercentView, CInt(frac * 100) & "%", _pos.ToString)
                TextRenderer.DrawText(e.Graphics, t, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    ''' <summary>A label; Appearance maps to Font, ForeColor and alignment. It sizes to its text by default.</summary>
    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As New AppearanceObject
        Private _mode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            BackColor = Color.Transparent
            AddHandler Appearance.Changed, Sub()
                                               Appearance.ApplyTo(Me)
                                               TextAlign = Appearance.ContentAlignment()
                                           End Sub
        End Sub

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _mode
            End Get
            Set(value As LabelAutoSizeMode)
                _mode = value
                ' Vertical turns AutoSize off here, so the label keeps whatever size it was given;
                ' in DevExpress, Vertical wraps the text within the label's width and grows its
                ' height to fit.
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Simple)
            End Get
            Set(value As BorderStyles)
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder OrElse value = BorderStyles.Default, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
        Private _align As HorzAlignment
        Private _tip As SuperToolTip

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public Property ImageAlignment As HorzAlignment
            Get
                Return _align
            End Get
            Set(value As HorzAlignment)
                _align = value
                Select Case value
                    Case HorzAlignment.Center : TextImageRelation = TextImageRelation.Overlay
                    Case HorzAlignment.Far : TextImageRelation = TextImageRelation.TextBeforeImage
                    Case Else : TextImageRelation = TextImageRelation.ImageBeforeText
                End Select
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return _tip
            End Get
            Set(value As SuperToolTip)
                _tip = value
                SetTip(Me, If(value Is Nothing, "", value.ToString))
            End Set
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group box; Text is its caption unless ShowCaption is False.</summary>
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Private _caption As String = ""
        Private _show As Boolean = True

        Public Property ShowCaption As Boolean
            Get
                Return _show
            End Get
            Set(value As Boolean)
                _show = value
                MyBase.Text = If(value, _caption, "")
            End Set
        End Property

        ' Shadows, not Overrides: the group box paints the base Text, which stays "" when hidden.
        Public Shadows Property Text As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                MyBase.Text = If(_show, value, "")
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels; Horizontal (the default) puts them side by side, SplitterPosition sizes Panel1.</summary>
    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize

        Private _pos As Integer = -1
        Private _horizontal As Boolean = True

        Public Sub New()
            Orientation = Orientation.Vertical
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
                ApplyPosition()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                _pos = value
                ApplyPosition()
            End Set
        End Property

        Private Sub ApplyPosition()
            Dim room = If(_horizontal, Width, Height) - SplitterWidth - Panel2MinSize
            If _pos >= Panel1MinSize AndAlso _pos <= room Then SplitterDistance = _pos
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub

        Private Sub BeginInit1() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit1() Implements ISupportInitialize.EndInit
            ApplyPosition()
        End Sub
    End Class

End Namespace
