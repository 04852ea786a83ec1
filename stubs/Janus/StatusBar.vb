' Stand-in for Janus.Windows.UI.StatusBar: UIStatusBar is a StatusStrip whose panels, reached by key or
' index, are status labels or (PanelType ProgressBar) progress bars.
Namespace Janus.Windows.UI.StatusBar

    ''' <summary>
    ''' Panels are drawn as plain ToolStrip items, so VisualStyle and each panel's BorderColor are
    ''' only stored and change nothing on screen, unlike Janus, where they set how the bar and panel
    ''' borders are drawn.
    ''' </summary>
    Public Enum StatusBarPanelType
        ProgressBar = 1
    End Enum

    Public Class UIStatusBar
        Inherits StatusStrip

        Private ReadOnly Pannelli As New UIStatusBarPanelCollection(Me)

        Public Property VisualStyle As VisualStyle

        Public ReadOnly Property Panels As UIStatusBarPanelCollection
            Get
                Return Pannelli
            End Get
        End Property
    End Class

    Public Class UIStatusBarPanelCollection
        Private ReadOnly Barra As UIStatusBar
        Private ReadOnly Elenco As New List(Of UIStatusBarPanel)

        Friend Sub New(ByVal Barra As UIStatusBar)
            Me.Barra = Barra
        End Sub

        Public Sub AddRange(ByVal panels() As UIStatusBarPanel)
            For Each Pannello As UIStatusBarPanel In panels
                Elenco.Add(Pannello)
                Barra.Items.Add(Pannello.Voce())
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As UIStatusBarPanel
            Get
                Return Elenco(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UIStatusBarPanel
            Get
                Return Elenco.Find(Function(p) p.Key = key)
            End Get
        End Property
    End Class

    Public Class UIStatusBarPanel
        Private ReadOnly Etichetta As New ToolStripStatusLabel
        Private ReadOnly Progresso As New ToolStripProgressBar

        Public Property Key As String
        Public Property BorderColor As Color
        Public Property PanelType As StatusBarPanelType
        Public ReadOnly Property FormatStyle As New UIFormatStyle

        Public WriteOnly Property AutoSize As StatusBarPanelAutoSize
            Set(ByVal value As StatusBarPanelAutoSize)
                Etichetta.AutoSize = (value = StatusBarPanelAutoSize.Contents)
                Etichetta.Spring = (value = StatusBarPanelAutoSize.Spring)
            End Set
        End Property

        Public WriteOnly Property Width As Integer
            Set(ByVal value As Integer)
                Etichetta.Width = value
                Progresso.Width = value
            End Set
        End Property

        Public WriteOnly Property Text As String
            Set(ByVal value As String)
                Etichetta.Text = value
            End Set
        End Property

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                Etichetta.Visible = value
                Progresso.Visible = value
            End Set
        End Property

        Public WriteOnly Property ProgressBarMinValue As Integer
            Set(ByVal value As Integer)
                Progresso.Minimum = value
            End Set
        End Property

        Public WriteOnly Property ProgressBarMaxValue As Integer
            Set(ByVal value As Integer)
                Progresso.Maximum = value
            End Set
        End Property

        Public Property ProgressBarValue As Integer
            Get
                Return Progresso.Value
            End Get
            Set(ByVal value As Integer)
                Progresso.Value = value
            End Set
        End Property

        ''' <summary>The item shown on the bar, with the format style applied.</summary>
        Friend Function Voce() As ToolStripItem
            If PanelType = StatusBarPanelType.ProgressBar Then Return Progresso
            If FormatStyle.FontBold = TriState.True Then Etichetta.Font = New Font(Etichetta.Font, FontStyle.Bold)
            If Not FormatStyle.ForeColor.IsEmpty Then Etichetta.ForeColor = FormatStyle.ForeColor
            Return Etichetta
        End Function
    End Class

End Namespace
