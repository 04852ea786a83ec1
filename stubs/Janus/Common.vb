' Stand-in for Janus.Windows.Common: the super tip is a ToolTip showing the header text, the Office 2010
' scheme gives a plain control colour.
Namespace Janus.Windows.Common

    Public Enum OfficeColorScheme
        Unknown = 0
    End Enum

    Public Class JanusSuperTip
        Inherits ToolTip

        Friend Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property ImageList As ImageList
        Public Property Font As Font

        Public Sub SetSuperTip(ByVal control As Control, ByVal settings As SuperTipSettings)
            ' HeaderImage, ImageList and Font are not used here; the library's super tip also
            ' shows the header image.
            SetToolTip(control, settings.HeaderText)
        End Sub
    End Class

    Public Class SuperTipSettings
        Public Property ImageListProvider As Object
        Public Property HeaderImage As Image
        Public Property HeaderText As String
    End Class

    Public Class Office2010SchemeInformation
        Public Shared Function GetControlRenderer(ByVal scheme As OfficeColorScheme, ByVal baseColor As Color) As Office2010ControlRenderer
            Return New Office2010ControlRenderer
        End Function
    End Class

    Public Class Office2010ControlRenderer
        Public ReadOnly Property ControlColor As Color
            Get
                Return SystemColors.AppWorkspace
            End Get
        End Property
    End Class

End Namespace
