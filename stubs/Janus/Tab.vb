' Stand-in for Janus.Windows.UI.Tab: UITab is a TabControl whose pages are reached by key.
Namespace Janus.Windows.UI.Tab

    ''' <summary>
    ''' UITab is a plain TabControl here: VisualStyle is only stored and changes nothing on screen,
    ''' unlike Janus, where it sets how tabs are drawn.
    ''' </summary>
    Public Enum TabVisualStyle
        Office2010 = 1
    End Enum

    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly Pagine As New UITabPageCollection(Me)

        Public Property VisualStyle As TabVisualStyle

        Public Shadows ReadOnly Property TabPages As UITabPageCollection
            Get
                Return Pagine
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UITabPageCollection
        Private ReadOnly Schede As UITab

        Friend Sub New(ByVal Schede As UITab)
            Me.Schede = Schede
        End Sub

        Public Sub AddRange(ByVal pages() As UITabPage)
            Schede.Controls.AddRange(pages)
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As UITabPage
            Get
                For Each Pagina As UITabPage In Schede.Controls
                    If Pagina.Key = key Then Return Pagina
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class UITabPage
        Inherits TabPage

        Public Property Key As String

        ''' <summary>Setting it True brings the page to the front.</summary>
        Public WriteOnly Property Selected As Boolean
            Set(ByVal value As Boolean)
                If value AndAlso Parent IsNot Nothing Then CType(Parent, TabControl).SelectedTab = Me
            End Set
        End Property
    End Class

End Namespace
