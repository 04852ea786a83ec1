' Stand-in for Janus.Windows.GridEX.EditControls: EditBox on TextBox, MaskedEditBox on MaskedTextBox and
' NumericEditBox on a TextBox that keeps a Decimal Value in step with its Text.
Imports System.Globalization

Namespace Janus.Windows.GridEX.EditControls

    Friend Module Allineamento
        Friend Function Orizzontale(ByVal Valore As TextAlignment) As HorizontalAlignment
            Select Case Valore
                Case TextAlignment.Far : Return HorizontalAlignment.Right
                Case TextAlignment.Center : Return HorizontalAlignment.Center
                Case Else : Return HorizontalAlignment.Left
            End Select
        End Function
    End Module

    Public Class EditBox
        Inherits TextBox

        Public Property VisualStyle As VisualStyle

        Public WriteOnly Property TextAlignment As TextAlignment
            Set(ByVal value As TextAlignment)
                TextAlign = Orizzontale(value)
            End Set
        End Property
    End Class

    ''' <summary>Text is what the user typed with the mask's literals, or "" when nothing was typed.</summary>
    Public Class MaskedEditBox
        Inherits MaskedTextBox

        Public Sub New()
            TextMaskFormat = MaskFormat.IncludeLiterals
        End Sub

        Public Property VisualStyle As VisualStyle
        Public Property Numeric As Boolean

        Public WriteOnly Property TextAlignment As TextAlignment
            Set(ByVal value As TextAlignment)
                TextAlign = Orizzontale(value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Dim Maschera As MaskedTextProvider = MaskedTextProvider
                If Maschera IsNot Nothing AndAlso Maschera.AssignedEditPositionCount = 0 Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property
    End Class

    ''' <summary>Value is a Decimal; Text shows it in the current culture with DecimalDigits decimals.</summary>
    Public Class NumericEditBox
        Inherits TextBox

        Private Valore As Decimal

        Public Property VisualStyle As VisualStyle
        Public Property DecimalDigits As Integer = 2
        ''' <summary>
        ''' ValueType is never read in this stub, and Value always returns the Decimal parsed from
        ''' Text, whereas the library's NumericEditBox returns Value as the type ValueType names.
        ''' </summary>
        Public Property ValueType As NumericEditValueType

        Public WriteOnly Property TextAlignment As TextAlignment
            Set(ByVal value As TextAlignment)
                TextAlign = Orizzontale(value)
            End Set
        End Property

        Public Property Value As Object
            Get
                Return Valore
            End Get
            Set(ByVal value As Object)
                MyBase.Text = CDec(value).ToString("N" & DecimalDigits, CultureInfo.CurrentCulture)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not Decimal.TryParse(MyBase.Text, NumberStyles.Number, CultureInfo.CurrentCulture, Valore) Then Valore = 0
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Value = Valore
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace
