' Stand-in for Janus.Windows.EditControls: each control is the WinForms control that does the same work.
Namespace Janus.Windows.EditControls

    Public Enum TextAlignment
        Center = 1
    End Enum

    Public Enum ComboStyle
        DropDownList = 1
    End Enum

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property VisualStyle As Janus.Windows.UI.Dock.PanelVisualStyle
        Public Property TextAlignment As TextAlignment

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIButton
        Inherits Button

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
        Public Property ImageSize As Size
        ''' <summary>
        ''' ImageSize and ToolTipText are only stored. No tooltip appears on hover and the image
        ''' keeps its own size, unlike the library's button.
        ''' </summary>
        Public Property ToolTipText As String
    End Class

    Public Class UICheckBox
        Inherits CheckBox

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
    End Class

    Public Class UIRadioButton
        Inherits RadioButton

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
    End Class

    Public Class UITrackBar
        Inherits TrackBar
    End Class

    ''' <summary>A combo box whose items carry a text (shown) and a value.</summary>
    Public Class UIComboBox
        Inherits ComboBox

        Private ReadOnly Elementi As UIComboBoxItemCollection

        Public Sub New()
            Elementi = New UIComboBoxItemCollection(Me)
        End Sub

        Public Property VisualStyle As Janus.Windows.UI.VisualStyle

        Public WriteOnly Property ComboStyle As ComboStyle
            Set(ByVal value As ComboStyle)
                DropDownStyle = If(value = Global.Janus.Windows.EditControls.ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows ReadOnly Property Items As UIComboBoxItemCollection
            Get
                Return Elementi
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        ''' <summary>The value of the selected item; setting it selects the item with that value (none when no item has it).</summary>
        Public Shadows Property SelectedValue As Object
            Get
                Dim Scelto As UIComboBoxItem = TryCast(SelectedItem, UIComboBoxItem)
                Return If(Scelto Is Nothing, Nothing, Scelto.Value)
            End Get
            Set(ByVal value As Object)
                For Indice As Integer = 0 To MyBase.Items.Count - 1
                    If Object.Equals(CType(MyBase.Items(Indice), UIComboBoxItem).Value, value) Then
                        SelectedIndex = Indice
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property
    End Class

    Public Class UIComboBoxItem
        Public Property Text As String = ""
        Public Property Value As Object
        ''' <summary>
        ''' Only stored: such an item is listed and can be selected like any other, where the
        ''' library draws it as a separator.
        ''' </summary>
        Public Property IsSeparator As Boolean
        Public ReadOnly Property FormatStyle As New Janus.Windows.UI.UIFormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class UIComboBoxItemCollection
        Private ReadOnly Casella As UIComboBox

        Friend Sub New(ByVal Casella As UIComboBox)
            Me.Casella = Casella
        End Sub

        Public Function Add(ByVal text As String, ByVal value As Object) As UIComboBoxItem
            Dim Elemento As New UIComboBoxItem With {.Text = text, .Value = value}
            Casella.BaseItems.Add(Elemento)
            Return Elemento
        End Function

        Public Sub AddRange(ByVal items() As UIComboBoxItem)
            Casella.BaseItems.AddRange(items)
        End Sub

        Public Sub Clear()
            Casella.BaseItems.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Casella.BaseItems.Count
            End Get
        End Property
    End Class

End Namespace
