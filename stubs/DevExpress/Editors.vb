' Stand-in for the DevExpress XtraEditors the forms use: the stand-alone CalcEdit (a number box) and
' DateEdit (a date box), and the in-cell editor settings (repository items) that grid columns name
' in ColumnEdit. Built on WinForms: CalcEdit is a TextBox, DateEdit a DateTimePicker, inside a Control.

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public ReadOnly Property Kind As ButtonPredefines
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor; in a grid column (ColumnEdit) or as an editor's Properties.</summary>
    Public Class RepositoryItem
        Implements System.ComponentModel.ISupportInitialize
        Private mReadOnly As Boolean
        Friend Loading As Boolean
        Friend Event ReadOnlyChanged As EventHandler

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True

        ''' <summary>The user can't change the value.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                RaiseEvent ReadOnlyChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' While the designer sets an editor up, its editor raises no change events.
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            Loading = True
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Loading = False
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property EditFormat As New DevExpress.Utils.FormatInfo
        Public ReadOnly Property Mask As New DevExpress.XtraEditors.Mask.MaskProperties
        Public Property MaxLength As Integer
        Public Property NullText As String = ""
        Public Property CharacterCasing As CharacterCasing

        ''' <summary>The DisplayFormat's format string, when it has a format type (else the value shows as is).</summary>
        Friend Function DisplayFormatString() As String
            If DisplayFormat.FormatType = DevExpress.Utils.FormatType.None Then Return ""
            Return DisplayFormat.FormatString
        End Function
    End Class

    ''' <summary>A text editor with buttons; the grid draws the button and raises ButtonClick.</summary>
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New List(Of DevExpress.XtraEditors.Controls.EditorButton)
        Public Property CloseUpKey As DevExpress.Utils.KeyShortcut
        Public Event ButtonClick As DevExpress.XtraEditors.Controls.ButtonPressedEventHandler

        Friend Sub RaiseButtonClick(ByVal sender As Object)
            RaiseEvent ButtonClick(sender, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        End Sub
    End Class

    ''' <summary>A drop-down list; the chosen item's text goes into the cell.</summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New List(Of Object)
        Public Event SelectedIndexChanged As EventHandler

        Friend Sub RaiseSelectedIndexChanged(ByVal sender As Object)
            RaiseEvent SelectedIndexChanged(sender, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A number editor; Leave is raised when a cell edit with it ends.</summary>
    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
        Public Event Leave As EventHandler

        Friend Sub RaiseLeave(ByVal sender As Object)
            RaiseEvent Leave(sender, EventArgs.Empty)
        End Sub

        ''' <summary>Numbers show as "n2" unless a display format says otherwise.</summary>
        Friend Function NumberFormat() As String
            Dim f As String = DisplayFormatString()
            Return If(f = "", "n2", f)
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    ''' <summary>Shows the Image held by the cell (given by CustomUnboundColumnData).</summary>
    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class ControlNavigator
        Public Property Name As String = ""
    End Class

    ''' <summary>A number box. Value is a Decimal (0 when cleared); Text is the value as displayed
    ''' ("n2" unless Properties.DisplayFormat says otherwise) and parses back into Value.</summary>
    Public Class CalcEdit
        Inherits Control
        Private ReadOnly mBox As New TextBox
        Private mValue As Decimal
        Private mShowing As Boolean

        Public ReadOnly Property Properties As New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            mBox.Dock = DockStyle.Fill
            mBox.TextAlign = HorizontalAlignment.Right
            Controls.Add(mBox)
            AddHandler mBox.TextChanged, AddressOf BoxTextChanged
            AddHandler mBox.Leave, Sub(s, e) ShowValue()
            AddHandler Properties.ReadOnlyChanged, Sub(s, e) mBox.ReadOnly = Properties.ReadOnly
            ShowValue()
        End Sub

        Public Property Value As Decimal
            Get
                Return mValue
            End Get
            Set(ByVal value As Decimal)
                mValue = value
                ShowValue()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If Properties Is Nothing Then Return ""
                Return mValue.ToString(Properties.NumberFormat())
            End Get
            Set(ByVal value As String)
                mValue = ParseNumber(value)
                ShowValue()
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return mBox.Focus()
        End Function

        Private Sub ShowValue()
            If mBox Is Nothing OrElse Properties Is Nothing Then Return
            mShowing = True
            mBox.Text = Text
            mShowing = False
        End Sub

        ' What the user types is the value at once, so Leave handlers read it.
        Private Sub BoxTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not mShowing Then mValue = ParseNumber(mBox.Text)
        End Sub

        Private Shared Function ParseNumber(ByVal s As String) As Decimal
            Dim d As Decimal
            If Decimal.TryParse(s, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
            Return 0D
        End Function

        Protected Overrides Sub OnTabStopChanged(ByVal e As EventArgs)
            MyBase.OnTabStopChanged(e)
            mBox.TabStop = TabStop
        End Sub
    End Class

    ''' <summary>A date box. DateTime is the value (time of day kept); Text is its short date in the
    ''' current culture. EditValueChanged is raised on every change, by the user or by code.</summary>
    Public Class DateEdit
        Inherits Control
        Private ReadOnly mPicker As New DateTimePicker
        Private mDate As Date = Date.Today
        Private mShowing As Boolean

        Public ReadOnly Property Properties As New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            mPicker.Format = DateTimePickerFormat.Short
            mPicker.Dock = DockStyle.Fill
            Controls.Add(mPicker)
            ShowValue()
            AddHandler mPicker.ValueChanged, Sub(s, e) If Not mShowing Then SetDate(mPicker.Value)
        End Sub

        Public Property DateTime As Date
            Get
                Return mDate
            End Get
            Set(ByVal value As Date)
                SetDate(value)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return mDate
            End Get
            Set(ByVal value As Object)
                If value IsNot Nothing AndAlso Not IsDBNull(value) Then SetDate(CDate(value))
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return mDate.ToShortDateString()
            End Get
            Set(ByVal value As String)
                If Not String.IsNullOrEmpty(value) AndAlso mPicker IsNot Nothing Then SetDate(CDate(value))
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return mPicker.Focus()
        End Function

        Private Sub SetDate(ByVal value As Date)
            If value = mDate Then Return
            mDate = value
            ShowValue()
            If Not Properties.Loading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowValue()
            mShowing = True
            If mDate < DateTimePicker.MinimumDateTime Then
                mPicker.Value = DateTimePicker.MinimumDateTime
            ElseIf mDate > DateTimePicker.MaximumDateTime Then
                mPicker.Value = DateTimePicker.MaximumDateTime
            Else
                mPicker.Value = mDate
            End If
            mShowing = False
        End Sub
    End Class

End Namespace
