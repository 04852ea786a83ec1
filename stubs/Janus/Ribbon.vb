' Stand-in for Janus.Windows.Ribbon: the ribbon is a tab control, one page a tab, each page a tool strip
' with its groups' commands (groups parted by separators); clicking a command raises CommandClick.
' RibbonStatusBar is a StatusStrip showing its left and right panel commands.
Imports Janus.Windows.Common

Namespace Janus.Windows.Ribbon

    Public Enum VisualStyle
        Office2010 = 1
    End Enum

    Public Enum CommandSizeStyle
        Small = 1
    End Enum

    Public Class Ribbon
        Inherits TabControl
        Implements ISupportInitialize

        Public Event CommandClick(ByVal sender As Object, ByVal e As CommandEventArgs)

        Public Sub New()
            Dock = DockStyle.Top
        End Sub

        Public Property BackstageMenuData As String
        ''' <summary>
        ''' HelpButton and ShowCustomizeButton have no effect in this stub: the help button is never
        ''' placed on a bar and no customize button is drawn, unlike the library's ribbon.
        ''' </summary>
        Public ReadOnly Property HelpButton As New ButtonCommand
        Public Property LargeImageList As ImageList
        Public Property ShowCustomizeButton As Boolean
        Public ReadOnly Property SuperTipComponent As New JanusSuperTip
        Public ReadOnly Property Tabs As New RibbonTabCollection
        Public Property VisualStyle As VisualStyle
        Public Property DocumentName As String
        Public Property ApplicationName As String

        ''' <summary>
        ''' BeginInit does nothing and EndInit builds every page from Tabs in one pass, so tabs,
        ''' groups or commands changed after EndInit are not shown until it runs again, whereas the
        ''' library's ribbon shows such changes as they happen.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Builds a page for each tab, once the designer has set them.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            TabPages.Clear()
            For Each Scheda As RibbonTab In Tabs
                Dim Barra As New ToolStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden}
                If LargeImageList IsNot Nothing Then Barra.ImageScalingSize = LargeImageList.ImageSize
                For Each Gruppo As RibbonGroup In Scheda.Groups
                    If Barra.Items.Count > 0 Then Barra.Items.Add(New ToolStripSeparator())
                    For Each Comando As CommandBase In Gruppo.Commands
                        Dim Pulsante As ButtonCommand = TryCast(Comando, ButtonCommand)
                        If Pulsante IsNot Nothing Then Pulsante.Immagine(ImageList, LargeImageList)
                        Dim Scelto As CommandBase = Comando
                        AddHandler Comando.Voce.Click, Sub() RaiseEvent CommandClick(Me, New CommandEventArgs(Scelto))
                        Barra.Items.Add(Comando.Voce)
                    Next
                Next
                Dim Pagina As New TabPage(Scheda.Text)
                Pagina.Controls.Add(Barra)
                TabPages.Add(Pagina)
            Next
        End Sub
    End Class

    Public Class RibbonTab
        Public Property Key As String
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Groups As New RibbonGroupCollection
    End Class

    Public Class RibbonGroup
        Public Property Key As String
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Commands As New CommandCollection
        Public ReadOnly Property DialogButtonSuperTipSettings As New SuperTipSettings
    End Class

    Public Class RibbonTabCollection
        Inherits List(Of RibbonTab)
    End Class

    Public Class RibbonGroupCollection
        Inherits List(Of RibbonGroup)
    End Class

    ''' <summary>Commands in order; when they belong to a bar of their own they are shown on it as they are added.</summary>
    Public Class CommandCollection
        Inherits List(Of CommandBase)

        Friend Barra As ToolStrip
        Friend Allineamento As ToolStripItemAlignment

        ''' <summary>
        ''' Only AddRange puts commands on the status bar here; commands added with Add or Insert
        ''' stay in the list but are never shown, unlike the library, where an added command appears
        ''' on its panel.
        ''' </summary>
        Public Shadows Sub AddRange(ByVal commands() As CommandBase)
            MyBase.AddRange(commands)
            If Barra Is Nothing Then Return
            For Each Comando As CommandBase In commands
                Comando.Voce.Alignment = Allineamento
                Barra.Items.Add(Comando.Voce)
            Next
        End Sub
    End Class

    ''' <summary>A command is shown by a tool strip item of its kind.</summary>
    Public MustInherit Class CommandBase
        Friend ReadOnly Voce As ToolStripItem

        Protected Sub New(ByVal Voce As ToolStripItem)
            Me.Voce = Voce
        End Sub

        Public Property Key As String
        Public Property Name As String

        Public WriteOnly Property Text As String
            Set(ByVal value As String)
                Voce.Text = value
            End Set
        End Property

        Public WriteOnly Property Visible As Boolean
            Set(ByVal value As Boolean)
                Voce.Visible = value
            End Set
        End Property

        Public WriteOnly Property Enabled As Boolean
            Set(ByVal value As Boolean)
                Voce.Enabled = value
            End Set
        End Property
    End Class

    Public Class ButtonCommand
        Inherits CommandBase

        Private ReadOnly Pulsante As ToolStripButton

        Public Sub New()
            MyClass.New(New ToolStripButton())
        End Sub

        Private Sub New(ByVal Pulsante As ToolStripButton)
            MyBase.New(Pulsante)
            Me.Pulsante = Pulsante
        End Sub

        Public Property ImageIndex As Integer = -1
        Public Property LargeImageKey As String
        Public Property SizeStyle As CommandSizeStyle

        Public WriteOnly Property Image As Image
            Set(ByVal value As Image)
                Pulsante.Image = value
            End Set
        End Property

        Public WriteOnly Property Checked As Boolean
            Set(ByVal value As Boolean)
                Pulsante.Checked = value
            End Set
        End Property

        Public WriteOnly Property CheckOnClick As Boolean
            Set(ByVal value As Boolean)
                Pulsante.CheckOnClick = value
            End Set
        End Property

        ''' <summary>Takes the image from the ribbon's lists: large above the text, small beside it.</summary>
        Friend Sub Immagine(ByVal Piccole As ImageList, ByVal Grandi As ImageList)
            If SizeStyle = CommandSizeStyle.Small Then
                Pulsante.TextImageRelation = TextImageRelation.ImageBeforeText
                If Piccole IsNot Nothing AndAlso ImageIndex >= 0 AndAlso ImageIndex < Piccole.Images.Count Then Pulsante.Image = Piccole.Images(ImageIndex)
            Else
                Pulsante.TextImageRelation = TextImageRelation.ImageAboveText
                If Grandi IsNot Nothing AndAlso Grandi.Images.ContainsKey(LargeImageKey) Then Pulsante.Image = Grandi.Images(LargeImageKey)
            End If
        End Sub
    End Class

    Public Class SeparatorCommand
        Inherits CommandBase

        Public Sub New()
            MyBase.New(New ToolStripSeparator())
        End Sub
    End Class

    Public Class LabelCommand
        Inherits CommandBase

        Public Sub New()
            MyBase.New(New ToolStripStatusLabel())
        End Sub

        Public WriteOnly Property ImageKey As String
            Set(ByVal value As String)
                Voce.ImageKey = value
            End Set
        End Property
    End Class

    ''' <summary>Shows a control (set by the designer) in a host of ControlWidth.</summary>
    Public Class ContainerControlCommand
        Inherits CommandBase

        Public Sub New()
            MyBase.New(New ToolStripControlHost(New Panel()))
        End Sub

        Public WriteOnly Property Control As Control
            Set(ByVal value As Control)
                value.Dock = DockStyle.Fill
                CType(Voce, ToolStripControlHost).Control.Controls.Add(value)
            End Set
        End Property

        Public WriteOnly Property ControlWidth As Integer
            Set(ByVal value As Integer)
                Voce.AutoSize = False
                Voce.Width = value
            End Set
        End Property
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip

        Private ReadOnly Sinistra As New CommandCollection With {.Barra = Me, .Allineamento = ToolStripItemAlignment.Left}
        Private ReadOnly Destra As New CommandCollection With {.Barra = Me, .Allineamento = ToolStripItemAlignment.Right}

        Public ReadOnly Property LeftPanelCommands As CommandCollection
            Get
                Return Sinistra
            End Get
        End Property

        Public ReadOnly Property RightPanelCommands As CommandCollection
            Get
                Return Destra
            End Get
        End Property

        Public Property ShowToolTips As Boolean
        Public ReadOnly Property SuperTipComponent As New JanusSuperTip
        Public Property UseCompatibleTextRendering As Boolean
    End Class

    Public Class CommandEventArgs
        Inherits EventArgs

        Private ReadOnly Comando As CommandBase

        Friend Sub New(ByVal Comando As CommandBase)
            Me.Comando = Comando
        End Sub

        Public ReadOnly Property Command As CommandBase
            Get
                Return Comando
            End Get
        End Property
    End Class

End Namespace
