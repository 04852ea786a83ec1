' Stand-in for Janus.Windows.GridEX.GridEX: a DataGridView showing the rows of a DataView, either of the
' bound table (SetDataBinding) or of a table of its own (unbound rows: ClearItems, AddItem). The columns
' come from DesignTimeLayout.LayoutString, a plain text kept in the form's .resx, one column a line:
'     Key=CodiceFiscaleDest; Caption=Codice fiscale; DataMember=DESTCF; Width=120
' Options: Key (how code names the column), Caption (header, default Key), DataMember (the bound
' table's column, default Key), Width, Format (cell format, e.g. d), Hidden, and Check: the column is the
' row's check box, whose value is the row's CheckState (True/False). Lines starting with # are comments.
' FilterCondition and the filter row (FilterMode.Automatic) become the DataView's RowFilter, so rows
' left out are neither shown nor counted by RowCount and GetRow.
Namespace Janus.Windows.GridEX

    Public Enum VisualStyle
        Office2007 = 6
    End Enum

    Public Enum InheritableBoolean
        [False] = 2
    End Enum

    Public Enum BoundMode
        Bound = 1
    End Enum

    Public Enum EnterKeyBehavior
        NextCell = 0
        AddRowBelow = 1
        TabToNextColumn = 2
    End Enum

    Public Enum FilterMode
        None = 0
        Automatic = 1
    End Enum

    Public Enum FilterRowButtonStyle
        None = 0
        NoButton = 1
        FromVisualStyle = 2
        ConditionOperatorDropDown = 3
    End Enum

    Public Enum FilterRowUpdateMode
        WhenValueChanges = 0
        WhileTyping = 1
    End Enum

    Public Enum HideSelection
        Highlight = 1
    End Enum

    Public Enum TextAlignment
        Center = 1
        Far = 2
    End Enum

    Public Enum NumericEditValueType
        [Integer] = 1
        Int64 = 2
    End Enum

    Public Enum RowCheckState
        Unchecked = 0
        Checked = 1
    End Enum

    Public Enum ConditionOperator
        Contains = 1
    End Enum

    Public Enum LogicalOperator
        [And] = 0
        [Or] = 1
    End Enum

    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class GridEX
        Inherits DataGridView
        Implements ISupportInitialize

        Private ReadOnly Tabella As New GridEXTable
        Private Vista As DataView
        Private TabellaPropria As DataTable
        Private ReadOnly Spunte As New Dictionary(Of DataRow, Boolean)
        Private RigaCorrente As Integer = -1
        Private ModoFiltro As FilterMode
        Private ReadOnly CaselleFiltro As New List(Of TextBox)

        Public Event RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs)
        Public Event FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs)

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            ' The grid stays read-only whatever AllowEdit is set to, since AllowEdit is only
            ' stored; with the library, AllowEdit True lets the user edit cells. Only the check
            ' box column changes on a click, through OnCellClick.
            Me.ReadOnly = True
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            BackgroundColor = SystemColors.Window
            Tabella.Griglia = Me
        End Sub

        Public Property VisualStyle As VisualStyle
        Public Property AllowEdit As InheritableBoolean
        Public Property BoundMode As BoundMode
        Public Property BuiltInTextsData As String
        Public Property DynamicFiltering As Boolean
        Public Property EnterKeyBehavior As EnterKeyBehavior
        Public Property FilterRowButtonStyle As FilterRowButtonStyle
        Public Property FilterRowUpdateMode As FilterRowUpdateMode
        ''' <summary>
        ''' GroupByBoxVisible, RecordNavigator and the other plain properties here are only stored,
        ''' so no group-by box or record navigator is drawn, as the library would draw them.
        ''' </summary>
        Public Property GroupByBoxVisible As Boolean
        Public Property SettingsKey As String
        Public Property UseCompatibleTextRendering As Boolean
        Public Property AcceptsEscape As Boolean
        Public Property CenterSingleCard As Boolean
        Public Property ColumnSetHeaders As InheritableBoolean
        Public Property HideSelection As HideSelection
        Public Property RecordNavigator As Boolean

        Public WriteOnly Property AllowColumnDrag As Boolean
            Set(ByVal value As Boolean)
                AllowUserToOrderColumns = value
            End Set
        End Property

        Public WriteOnly Property AlternatingColors As Boolean
            Set(ByVal value As Boolean)
                AlternatingRowsDefaultCellStyle.BackColor = If(value, Color.AliceBlue, Color.Empty)
            End Set
        End Property

        Public WriteOnly Property ColumnAutoResize As Boolean
            Set(ByVal value As Boolean)
                AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public WriteOnly Property DesignTimeLayout As GridEXLayout
            Set(ByVal value As GridEXLayout)
                ' The library's LayoutString is XML written by its designer. This reads only the
                ' line format described above, so a layout saved by the library throws
                ' FormatException at its first line.
                Tabella.Columns.Leggi(value.LayoutString)
                CreaColonne()
            End Set
        End Property

        Public ReadOnly Property RootTable As GridEXTable
            Get
                Return Tabella
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' ---- rows ----

        ''' <summary>Shows the rows of the table named DataMember in the DataSet.</summary>
        Public Sub SetDataBinding(ByVal dataSource As DataSet, ByVal dataMember As String)
            Mostra(dataSource.Tables(dataMember))
        End Sub

        Public Sub ClearItems()
            If TabellaPropria Is Nothing Then
                TabellaPropria = New DataTable("Righe")
                For Each Colonna As GridEXColumn In Tabella.Columns.Elenco
                    If Not Colonna.Spunta Then TabellaPropria.Columns.Add(Colonna.Membro, GetType(String))
                Next
            End If
            TabellaPropria.Clear()
            Spunte.Clear()
            Mostra(TabellaPropria)
        End Sub

        Public Function AddItem() As GridEXRow
            If Vista Is Nothing OrElse Vista.Table IsNot TabellaPropria Then ClearItems()
            Dim Nuova As DataRow = TabellaPropria.NewRow()
            TabellaPropria.Rows.Add(Nuova)
            Return New GridEXRow(Me, Nuova)
        End Function

        Public Shadows ReadOnly Property RowCount As Integer
            Get
                Return If(Vista Is Nothing, 0, Vista.Count)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        Public Function GetRow(ByVal rowIndex As Integer) As GridEXRow
            Return New GridEXRow(Me, Vista(rowIndex).Row)
        End Function

        Public Function GetDataRows() As GridEXRow()
            Dim Righe(RowCount - 1) As GridEXRow
            For Indice As Integer = 0 To RowCount - 1
                Righe(Indice) = GetRow(Indice)
            Next
            Return Righe
        End Function

        ''' <summary>Makes the row at this position the current one.</summary>
        Public WriteOnly Property Row As Integer
            Set(ByVal value As Integer)
                ' Write-only here; the library's Row can also be read to get the current position.
                RigaCorrente = value
                If value < 0 OrElse value >= Rows.Count Then Return
                For Each Colonna As DataGridViewColumn In Columns
                    If Colonna.Visible Then
                        CurrentCell = Rows(value).Cells(Colonna.Index)
                        Exit For
                    End If
                Next
            End Set
        End Property

        Public ReadOnly Property SelectedItems As GridEXSelectedItemCollection
            Get
                Return New GridEXSelectedItemCollection(Me, RigaCorrente)
            End Get
        End Property

        Private Sub Mostra(ByVal Dati As DataTable)
            If Vista Is Nothing OrElse Vista.Table IsNot Dati Then
                Spunte.Clear()
                Vista = New DataView(Dati)
                CreaColonne()
                DataSource = Vista
            End If
            ApplicaFiltro()
        End Sub

        ' ---- the row's check box ----

        Friend Property Spunta(ByVal Riga As DataRow) As Boolean
            Get
                Dim Valore As Boolean
                Spunte.TryGetValue(Riga, Valore)
                Return Valore
            End Get
            Set(ByVal value As Boolean)
                Spunte(Riga) = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.RowIndex < RowCount AndAlso e.ColumnIndex >= 0 AndAlso Tabella.Columns.Elenco(e.ColumnIndex).Spunta Then
                Dim Riga As DataRow = Vista(e.RowIndex).Row
                Spunta(Riga) = Not Spunta(Riga)
            End If
            MyBase.OnCellClick(e)
        End Sub

        ' ---- events ----

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.RowIndex < RowCount Then RaiseEvent RowDoubleClick(Me, New RowActionEventArgs(GetRow(e.RowIndex)))
        End Sub

        ''' <summary>Before a row is drawn its check box cell takes the row's check state.</summary>
        Protected Overrides Sub OnRowPrePaint(ByVal e As DataGridViewRowPrePaintEventArgs)
            Dim Colonna As Integer = Tabella.Columns.Elenco.FindIndex(Function(c) c.Spunta)
            If Colonna >= 0 AndAlso Colonna < Columns.Count AndAlso e.RowIndex < RowCount Then
                Dim Cella As DataGridViewCell = Rows(e.RowIndex).Cells(Colonna)
                Dim Valore As Boolean = Spunta(Vista(e.RowIndex).Row)
                If Not Object.Equals(Cella.Value, Valore) Then Cella.Value = Valore
            End If
            ' Raised before each row is painted, with arguments that carry no row; the library's
            ' RowLoadEventArgs give the row as e.Row for the handler to format.
            RaiseEvent FormattingRow(Me, New RowLoadEventArgs())
            MyBase.OnRowPrePaint(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            If CurrentCell IsNot Nothing Then RigaCorrente = CurrentCell.RowIndex
            MyBase.OnCurrentCellChanged(e)
        End Sub

        ' ---- columns and filter ----

        Private Sub CreaColonne()
            Columns.Clear()
            For Each Colonna As GridEXColumn In Tabella.Columns.Elenco
                Dim Mostrata As DataGridViewColumn
                If Colonna.Spunta OrElse Colonna.Tipo() Is GetType(Boolean) Then
                    Mostrata = New DataGridViewCheckBoxColumn()
                Else
                    Mostrata = New DataGridViewTextBoxColumn()
                End If
                Mostrata.Name = Colonna.Key
                Mostrata.HeaderText = Colonna.Caption
                Mostrata.Visible = Not Colonna.Nascosta
                Mostrata.DefaultCellStyle.Format = Colonna.Formato
                If Colonna.Larghezza > 0 Then
                    Mostrata.Width = Colonna.Larghezza
                    Mostrata.FillWeight = Colonna.Larghezza
                End If
                If Colonna.Spunta Then
                    Mostrata.SortMode = DataGridViewColumnSortMode.NotSortable
                Else
                    Mostrata.DataPropertyName = Colonna.Membro
                    Mostrata.SortMode = DataGridViewColumnSortMode.Automatic
                End If
                Columns.Add(Mostrata)
            Next
            MostraRigaFiltro()
        End Sub

        Friend Function TipoColonna(ByVal Membro As String) As Type
            If Vista Is Nothing OrElse Not Vista.Table.Columns.Contains(Membro) Then Return Nothing
            Return Vista.Table.Columns(Membro).DataType
        End Function

        Friend Sub ApplicaFiltro()
            If Vista Is Nothing Then Return
            Dim Parti As New List(Of String)
            If Tabella.Condizione IsNot Nothing Then
                Dim Espressione As String = Tabella.Condizione.Espressione()
                If Espressione <> "" Then Parti.Add("(" & Espressione & ")")
            End If
            For Each Casella As TextBox In CaselleFiltro
                Dim Espressione As String = CType(Casella.Tag, GridEXColumn).Contiene(Casella.Text)
                If Espressione <> "" Then Parti.Add(Espressione)
            Next
            Vista.RowFilter = String.Join(" AND ", Parti)
            RigaCorrente = If(Vista.Count > 0, 0, -1)
        End Sub

        ''' <summary>With FilterMode.Automatic a box under each column header filters that column (Contains).</summary>
        Public WriteOnly Property FilterMode As FilterMode
            Set(ByVal value As FilterMode)
                ModoFiltro = value
                MostraRigaFiltro()
                ApplicaFiltro()
            End Set
        End Property

        Private Sub MostraRigaFiltro()
            For Each Casella As TextBox In CaselleFiltro
                Controls.Remove(Casella)
                Casella.Dispose()
            Next
            CaselleFiltro.Clear()
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            If ModoFiltro = Global.Janus.Windows.GridEX.FilterMode.Automatic Then
                ColumnHeadersHeight = 2 * (Font.Height + 9)
                For Each Colonna As GridEXColumn In Tabella.Columns.Elenco
                    If Colonna.Nascosta OrElse Colonna.Spunta Then Continue For
                    Dim Casella As New TextBox With {.Tag = Colonna, .BorderStyle = BorderStyle.FixedSingle}
                    ' Every box filters with Contains at each change of its text.
                    ' FilterRowButtonStyle and FilterRowUpdateMode are only stored, so no operator
                    ' drop-down appears, where the library lets the user choose the operator.
                    AddHandler Casella.TextChanged, Sub() ApplicaFiltro()
                    CaselleFiltro.Add(Casella)
                    Controls.Add(Casella)
                Next
                PosizionaFiltri()
            Else
                ColumnHeadersHeight = Font.Height + 9
            End If
        End Sub

        ''' <summary>With the filter row shown, a header's caption goes in its upper half, above the box.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            If CaselleFiltro.Count > 0 AndAlso e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 Then
                e.PaintBackground(e.CellBounds, False)
                Dim Sopra As New Rectangle(e.CellBounds.X + 2, e.CellBounds.Y, e.CellBounds.Width - 4, e.CellBounds.Height \ 2)
                TextRenderer.DrawText(e.Graphics, CStr(e.Value), e.CellStyle.Font, Sopra, e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Handled = True
            End If
            MyBase.OnCellPainting(e)
        End Sub

        Private Sub PosizionaFiltri()
            For Each Casella As TextBox In CaselleFiltro
                Dim Intestazione As Rectangle = GetCellDisplayRectangle(Columns(CType(Casella.Tag, GridEXColumn).Key).Index, -1, True)
                Casella.SetBounds(Intestazione.X + 1, Intestazione.Bottom - Casella.Height - 1, Intestazione.Width - 2, Casella.Height)
                Casella.Visible = Intestazione.Width > 4
            Next
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            PosizionaFiltri()
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            PosizionaFiltri()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            PosizionaFiltri()
        End Sub
    End Class

    Public Class GridEXTable
        Friend Griglia As GridEX
        Friend Condizione As GridEXFilterCondition
        Private ReadOnly Colonne As New GridEXColumnCollection(Me)

        Public ReadOnly Property Columns As GridEXColumnCollection
            Get
                Return Colonne
            End Get
        End Property

        ''' <summary>Rows not meeting the condition are left out; Nothing shows them all.</summary>
        Public WriteOnly Property FilterCondition As GridEXFilterCondition
            Set(ByVal value As GridEXFilterCondition)
                Condizione = value
                Griglia.ApplicaFiltro()
            End Set
        End Property
    End Class

    Public Class GridEXColumnCollection
        Private ReadOnly Tabella As GridEXTable
        Friend ReadOnly Elenco As New List(Of GridEXColumn)

        Friend Sub New(ByVal Tabella As GridEXTable)
            Me.Tabella = Tabella
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Elenco.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
            Get
                Return Elenco(index)
            End Get
        End Property

        Friend Function Indice(ByVal Key As String) As Integer
            Return Elenco.FindIndex(Function(c) String.Equals(c.Key, Key, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Reads the layout: one column a line, "Name=value" options and flags separated by ';'.</summary>
        Friend Sub Leggi(ByVal Testo As String)
            Elenco.Clear()
            For Each Linea As String In Split(Replace(Testo & "", vbCr, ""), vbLf)
                Linea = Trim(Linea)
                If Linea = "" OrElse Linea.StartsWith("#") Then Continue For
                Dim Colonna As New GridEXColumn With {.Tabella = Tabella}
                For Each Parte As String In Split(Linea, ";")
                    Dim Uguale As Integer = InStr(Parte, "=")
                    Dim Nome As String = LCase(Trim(If(Uguale > 0, Left(Parte, Uguale - 1), Parte)))
                    Dim Valore As String = If(Uguale > 0, Trim(Mid(Parte, Uguale + 1)), "")
                    Select Case Nome
                        Case "key" : Colonna.Key = Valore
                        Case "caption" : Colonna.Caption = Valore
                        Case "datamember" : Colonna.Membro = Valore
                        Case "width" : Colonna.Larghezza = CInt(Valore)
                        Case "format" : Colonna.Formato = Valore
                        Case "hidden" : Colonna.Nascosta = True
                        Case "check" : Colonna.Spunta = True
                        Case "" 
                        Case Else : Throw New FormatException("Opzione di layout sconosciuta: " & Parte)
                    End Select
                Next
                If Colonna.Caption Is Nothing Then Colonna.Caption = Colonna.Key
                If Colonna.Membro Is Nothing Then Colonna.Membro = Colonna.Key
                Elenco.Add(Colonna)
            Next
        End Sub
    End Class

    Public Class GridEXColumn
        Friend Tabella As GridEXTable
        Friend Key As String
        Friend Caption As String
        Friend Membro As String
        Friend Larghezza As Integer
        Friend Formato As String = ""
        Friend Nascosta As Boolean
        Friend Spunta As Boolean

        Friend Function Tipo() As Type
            Return Tabella.Griglia.TipoColonna(Membro)
        End Function

        ''' <summary>
        ''' The RowFilter text for "this column's text contains Testo", or "" where that has no meaning:
        ''' no text, a hidden column, a check box, a column the rows lack.
        ''' </summary>
        Friend Function Contiene(ByVal Testo As String) As String
            Dim TipoDati As Type = Tipo()
            If Testo = "" OrElse Nascosta OrElse Spunta OrElse TipoDati Is Nothing OrElse TipoDati Is GetType(Boolean) Then Return ""
            Dim Modello As New Text.StringBuilder
            For Each Carattere As Char In Testo
                Select Case Carattere
                    Case "*"c, "%"c, "["c, "]"c : Modello.Append("[").Append(Carattere).Append("]")
                    Case "'"c : Modello.Append("''")
                    Case Else : Modello.Append(Carattere)
                End Select
            Next
            Return "Convert([" & Membro.Replace("]", "\]") & "], 'System.String') LIKE '%" & Modello.ToString() & "%'"
        End Function
    End Class

    ''' <summary>A Contains condition on a column, or a group of conditions joined by And/Or.</summary>
    Public Class GridEXFilterCondition
        Private ReadOnly Colonna As GridEXColumn
        Private ReadOnly Valore As String
        Private ReadOnly Figli As New List(Of KeyValuePair(Of LogicalOperator, GridEXFilterCondition))

        Public Sub New()
        End Sub

        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value As String)
            ' The operator is not kept: every condition tests Contains, as Espressione builds it,
            ' where the library applies the operator passed.
            Colonna = column
            Valore = value
        End Sub

        Public Sub AddCondition(ByVal condition As GridEXFilterCondition)
            AddCondition(LogicalOperator.And, condition)
        End Sub

        Public Sub AddCondition(ByVal logicalOperator As LogicalOperator, ByVal condition As GridEXFilterCondition)
            Figli.Add(New KeyValuePair(Of LogicalOperator, GridEXFilterCondition)(logicalOperator, condition))
        End Sub

        Friend Function Espressione() As String
            If Colonna IsNot Nothing Then Return Colonna.Contiene(Valore)
            Dim Testo As String = ""
            For Each Figlio As KeyValuePair(Of LogicalOperator, GridEXFilterCondition) In Figli
                Dim Parte As String = Figlio.Value.Espressione()
                If Parte = "" Then Continue For
                If Testo <> "" Then Testo &= If(Figlio.Key = LogicalOperator.Or, " OR ", " AND ")
                Testo &= "(" & Parte & ")"
            Next
            Return Testo
        End Function
    End Class

    Public Class GridEXRow
        Private ReadOnly Griglia As GridEX
        Friend ReadOnly Dati As DataRow

        Friend Sub New(ByVal Griglia As GridEX, ByVal Dati As DataRow)
            Me.Griglia = Griglia
            Me.Dati = Dati
        End Sub

        Public ReadOnly Property Cells As GridEXCellCollection
            Get
                Return New GridEXCellCollection(Griglia, Me)
            End Get
        End Property

        Public Property CheckState As RowCheckState
            Get
                Return If(Griglia.Spunta(Dati), RowCheckState.Checked, RowCheckState.Unchecked)
            End Get
            Set(ByVal value As RowCheckState)
                Griglia.Spunta(Dati) = (value = RowCheckState.Checked)
            End Set
        End Property

        Public Sub BeginEdit()
            Dati.BeginEdit()
        End Sub

        Public Sub EndEdit()
            Dati.EndEdit()
        End Sub
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly Griglia As GridEX
        Private ReadOnly Riga As GridEXRow

        Friend Sub New(ByVal Griglia As GridEX, ByVal Riga As GridEXRow)
            Me.Griglia = Griglia
            Me.Riga = Riga
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
            Get
                Return New GridEXCell(Riga, Griglia.RootTable.Columns(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim Indice As Integer = Griglia.RootTable.Columns.Indice(key)
                If Indice < 0 Then Throw New ArgumentException("Colonna sconosciuta: " & key)
                Return Item(Indice)
            End Get
        End Property
    End Class

    ''' <summary>A cell's value: the data row's field, or True/False for the check box column.</summary>
    Public Class GridEXCell
        Private ReadOnly Riga As GridEXRow
        Private ReadOnly Colonna As GridEXColumn

        Friend Sub New(ByVal Riga As GridEXRow, ByVal Colonna As GridEXColumn)
            Me.Riga = Riga
            Me.Colonna = Colonna
        End Sub

        Public Property Value As Object
            Get
                If Colonna.Spunta Then Return Riga.CheckState = RowCheckState.Checked
                Return Riga.Dati(Colonna.Membro)
            End Get
            Set(ByVal value As Object)
                If Colonna.Spunta Then
                    Riga.CheckState = If(CBool(value), RowCheckState.Checked, RowCheckState.Unchecked)
                Else
                    Riga.Dati(Colonna.Membro) = If(value, DBNull.Value)
                End If
            End Set
        End Property
    End Class

    Public Class GridEXSelectedItemCollection
        Private ReadOnly Griglia As GridEX
        Private ReadOnly Corrente As Integer

        Friend Sub New(ByVal Griglia As GridEX, ByVal Corrente As Integer)
            Me.Griglia = Griglia
            Me.Corrente = Corrente
        End Sub

        ''' <summary>The one selected item: the current row.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSelectedItem
            Get
                If index <> 0 OrElse Corrente < 0 Then Throw New ArgumentOutOfRangeException("index")
                Return New GridEXSelectedItem(Griglia.GetRow(Corrente))
            End Get
        End Property
    End Class

    Public Class GridEXSelectedItem
        Private ReadOnly Riga As GridEXRow

        Friend Sub New(ByVal Riga As GridEXRow)
            Me.Riga = Riga
        End Sub

        Public Function GetRow() As GridEXRow
            Return Riga
        End Function
    End Class

    Public Class RowActionEventArgs
        Inherits EventArgs

        Private ReadOnly Riga As GridEXRow

        Friend Sub New(ByVal Riga As GridEXRow)
            Me.Riga = Riga
        End Sub

        Public ReadOnly Property Row As GridEXRow
            Get
                Return Riga
            End Get
        End Property
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs
    End Class

End Namespace
