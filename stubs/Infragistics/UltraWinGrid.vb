' Stand-in for Infragistics.Win.UltraWinGrid (Infragistics Windows Forms controls): the grid, built on
' the Windows Forms DataGridView, and the grid-style drop-down (UltraCombo), built on a ComboBox whose
' list shows each row's visible columns. Both bind the first table of a DataSet. The layout objects
' the designers set keep their values; the column, summary and Allow... settings take effect.
Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        [Default]
        No
        Yes
        FixedAddRowOnBottom
    End Enum

    Public Enum AllowColSizing
        [Default]
        Free
        Synchronized
    End Enum

    Public Enum AllowRowSummaries
        [Default]
        [False]
        SingleSummary
    End Enum

    Public Enum AutoFitStyle
        None
        ResizeAllColumns
    End Enum

    Public Enum CellClickAction
        [Default]
        CellSelect
        EditAndSelectText
    End Enum

    Public Enum ColumnSizingArea
        [Default]
        EntireColumn
    End Enum

    Public Enum HeaderClickAction
        [Default]
        SortMulti
    End Enum

    Public Enum RowConnectorStyle
        [Default]
        Solid
    End Enum

    Public Enum RowFilterAction
        [Default]
        HideFilteredOutRows
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        [Default]
        Immediate
    End Enum

    Public Enum ViewStyleBand
        [Default]
        OutlookGroupBy
    End Enum

    Public Enum SummaryType
        Sum
    End Enum

    Public Enum UltraComboStyle
        DropDown
        DropDownList
    End Enum

    Public Class GroupByBox
        Public Property Appearance As AppearanceBase
        Public Property BandLabelAppearance As AppearanceBase
        Public Property PromptAppearance As AppearanceBase
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    ''' <summary>Row and cell settings. AllowAddNew, AllowUpdate, AllowDelete and RowSelectors take effect on a grid.</summary>
    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As AppearanceBase
        Public Property ActiveRowAppearance As AppearanceBase
        Public Property CardAreaAppearance As AppearanceBase
        Public Property CellAppearance As AppearanceBase
        Public Property GroupByRowAppearance As AppearanceBase
        Public Property HeaderAppearance As AppearanceBase
        Public Property RowAppearance As AppearanceBase
        Public Property RowSelectorAppearance As AppearanceBase
        Public Property SelectedRowAppearance As AppearanceBase
        Public Property TemplateAddRowAppearance As AppearanceBase
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowUpdate As DefaultableBoolean
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowColSizing As AllowColSizing
        ''' <summary>
        ''' Kept only: when this is True, Infragistics shows filter controls in the column headers.
        ''' This stub shows none, so the user cannot filter rows.
        ''' </summary>
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property ColumnSizingArea As ColumnSizingArea
        ''' <summary>
        ''' Kept only: with SortMulti, Infragistics' grid sorts by several columns when Ctrl is held
        ''' on the headers. Here a header click sorts the way the DataGridView does, by one column
        ''' at a time.
        ''' </summary>
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowFilterAction As RowFilterAction
        Public Property RowSelectors As DefaultableBoolean
        Public Property RowSelectorWidth As Integer
        Public Property RowSpacingBefore As Integer
    End Class

    Public Class UltraGridLayout
        Public ReadOnly Property Bands As New BandsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property Appearance As AppearanceBase
        ''' <summary>
        ''' Kept only: ResizeAllColumns makes Infragistics size the columns to fill the grid's
        ''' width. It changes nothing here; the DataGridView columns keep their own width or the
        ''' Width that was set.
        ''' </summary>
        Public Property AutoFitStyle As AutoFitStyle
        Public Property BorderStyle As UIElementBorderStyle
        ''' <summary>
        ''' Kept only: Infragistics shows a caption bar above the grid when this allows it; this
        ''' stub never shows one.
        ''' </summary>
        Public Property CaptionVisible As DefaultableBoolean
        Public Property InterBandSpacing As Integer
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property RowConnectorColor As Color
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        ''' <summary>
        ''' Kept only: with OutlookGroupBy, Infragistics' grid shows a group-by box, and column
        ''' headers dragged into it group the rows. Here no such box is shown, and rows are never
        ''' grouped.
        ''' </summary>
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    ''' <summary>The bands of a layout: one band, for the bound table.</summary>
    Public Class BandsCollection
        Private ReadOnly m_Band As New UltraGridBand

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                ' Only band 0 exists in this stub, and any other index throws. Infragistics' grid
                ' holds a band for each level of related child tables, so a DataSet with relations
                ' shows its child rows there, but only its first table here.
                If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return m_Band
            End Get
        End Property
    End Class

    Public Class UltraGridBand
        ''' <summary>The bound table (Nothing when unbound).</summary>
        Friend Table As DataTable
        ''' <summary>Run on column and summary changes by the control showing this band.</summary>
        Friend OnChange As Action
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property Summaries As New SummariesCollection(Me)

        Public Sub New()
            Columns = New ColumnsCollection(Me)
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return 0
            End Get
        End Property

        Friend Sub Changed()
            If OnChange IsNot Nothing Then OnChange()
        End Sub
    End Class

    ''' <summary>
    ''' The band's columns, by the bound table's column index or by name (any case). A column taken by
    ''' name keeps its settings across bindings and applies to the table's column of that name.
    ''' </summary>
    Public Class ColumnsCollection
        Private ReadOnly m_Band As UltraGridBand
        Private ReadOnly m_Columns As New Dictionary(Of String, UltraGridColumn)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(band As UltraGridBand)
            m_Band = band
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return Item(m_Band.Table.Columns(index).ColumnName)
            End Get
        End Property

        ''' <summary>
        ''' Any key yields a column here, even one the bound table lacks. It is created, stored
        ''' under that key and kept for later bindings. Infragistics' columns collection throws for
        ''' a key it does not hold.
        ''' </summary>
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Nothing
                If Not m_Columns.TryGetValue(key, c) Then
                    If m_Band.Table IsNot Nothing AndAlso m_Band.Table.Columns.Contains(key) Then key = m_Band.Table.Columns(key).ColumnName
                    c = New UltraGridColumn(m_Band, key)
                    m_Columns(key) = c
                End If
                Return c
            End Get
        End Property

        ''' <summary>The settings of a column, if any were made.</summary>
        Friend Function Find(key As String) As UltraGridColumn
            Dim c As UltraGridColumn = Nothing
            m_Columns.TryGetValue(key, c)
            Return c
        End Function
    End Class

    Public Class UltraGridColumn
        Private m_Hidden As Boolean
        Private m_Format As String = ""
        Private m_Width, m_MinWidth As Integer

        Friend Sub New(band As UltraGridBand, key As String)
            Me.Band = band
            Me.Key = key
        End Sub

        Friend ReadOnly Property Band As UltraGridBand
        Friend ReadOnly Property Key As String

        Public Property Hidden As Boolean
            Get
                Return m_Hidden
            End Get
            Set(value As Boolean)
                m_Hidden = value
                Band.Changed()
            End Set
        End Property

        ''' <summary>A .NET format string applied to the shown values, e.g. "#,##0.00" or "G".</summary>
        Public Property Format As String
            Get
                Return m_Format
            End Get
            Set(value As String)
                m_Format = If(value, "")
                Band.Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return m_Width
            End Get
            Set(value As Integer)
                m_Width = value
                Band.Changed()
            End Set
        End Property

        Public Property MinWidth As Integer
            Get
                Return m_MinWidth
            End Get
            Set(value As Integer)
                m_MinWidth = value
                Band.Changed()
            End Set
        End Property

        ''' <summary>The value as shown: formatted with Format, "" for DBNull.</summary>
        Friend Function FormatValue(value As Object) As String
            If m_Format <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(m_Format, Nothing)
            Return Convert.ToString(value)
        End Function
    End Class

    Public Class SummariesCollection
        Private ReadOnly m_Band As UltraGridBand
        Friend ReadOnly Items As New List(Of KeyValuePair(Of String, UltraGridColumn))

        Friend Sub New(band As UltraGridBand)
            m_Band = band
        End Sub

        ''' <summary>Shows the column's sum under the rows. A key added again replaces the earlier summary.</summary>
        Public Sub Add(key As String, summaryType As SummaryType, column As UltraGridColumn)
            ' Only Sum exists. The totals are shown together as text in one footer line under the
            ' grid, not in a summary row under each column as Infragistics' grid shows them.
            Items.RemoveAll(Function(s) String.Equals(s.Key, key, StringComparison.OrdinalIgnoreCase))
            Items.Add(New KeyValuePair(Of String, UltraGridColumn)(key, column))
            m_Band.Changed()
        End Sub
    End Class

    ''' <summary>A row of the bound table.</summary>
    Public Class UltraGridRow
        Private ReadOnly m_Row As DataRow

        Friend Sub New(row As DataRow, band As UltraGridBand)
            m_Row = row
            Me.Band = band
        End Sub

        Public ReadOnly Property Band As UltraGridBand

        ''' <summary>
        ''' The cell holds the value read when Cells is called, and its Value cannot be set. In
        ''' Infragistics a cell's Value is settable and writes through to the bound row. Cells also
        ''' takes a column key there, but only an integer index here.
        ''' </summary>
        Public ReadOnly Property Cells(index As Integer) As UltraGridCell
            Get
                Return New UltraGridCell(m_Row(index))
            End Get
        End Property

        Public Function GetCellValue(column As UltraGridColumn) As Object
            Return m_Row(column.Key)
        End Function

        Public Function GetCellText(column As UltraGridColumn) As String
            Return column.FormatValue(m_Row(column.Key))
        End Function

        ''' <summary>Deletes the bound DataRow (an added row is removed, a loaded one marked deleted).</summary>
        Public Sub Delete()
            m_Row.Delete()
        End Sub
    End Class

    Public Class UltraGridCell
        Friend Sub New(value As Object)
            Me.Value = value
        End Sub
        Public ReadOnly Property Value As Object
    End Class

    Public Class SelectedItems
        Public ReadOnly Property Rows As ObjectModel.ReadOnlyCollection(Of UltraGridRow)
        Friend Sub New(rows As List(Of UltraGridRow))
            Me.Rows = rows.AsReadOnly()
        End Sub
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits EventArgs
        Friend Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As UltraGridRow
    End Class

    ''' <summary>
    ''' A grid: a DataGridView showing the bound table (headers are the columns' captions), with the
    ''' summaries in a line under the rows.
    ''' </summary>
    Public Class UltraGrid
        Inherits Panel
        Implements ComponentModel.ISupportInitialize

        Private ReadOnly m_View As New DataGridView
        Private ReadOnly m_Footer As New Label
        Private m_DataSource As Object
        Private m_Table As DataTable
        Private m_AddRow As DataRow

        Public Event DoubleClickRow(sender As Object, e As DoubleClickRowEventArgs)
        Public ReadOnly Property DisplayLayout As New UltraGridLayout

        Public Sub New()
            DisplayLayout.Bands(0).OnChange = AddressOf ApplyLayout
            m_View.Dock = DockStyle.Fill
            m_View.AllowUserToAddRows = False
            m_View.BackgroundColor = SystemColors.Window
            m_Footer.Dock = DockStyle.Bottom
            m_Footer.Height = 20
            m_Footer.TextAlign = ContentAlignment.MiddleLeft
            m_Footer.Visible = False
            Controls.Add(m_View)
            Controls.Add(m_Footer)
            AddHandler m_View.CellDoubleClick, AddressOf View_CellDoubleClick
            AddHandler m_View.DataBindingComplete, Sub() ApplyLayout()
            AddHandler m_View.Enter, AddressOf View_Enter
            AddHandler m_View.Leave, AddressOf View_Leave
        End Sub

        ''' <summary>A DataSet (its first table is shown), a DataTable, or Nothing.</summary>
        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(value As Object)
                If m_Table IsNot Nothing Then
                    RemoveHandler m_Table.DefaultView.ListChanged, AddressOf Table_ListChanged
                    RemoveHandler m_Table.RowChanged, AddressOf Table_RowChanged
                End If
                m_AddRow = Nothing
                m_DataSource = value
                m_Table = UltraGrid.BoundTable(value)
                DisplayLayout.Bands(0).Table = m_Table
                m_View.DataSource = m_Table
                If m_Table IsNot Nothing Then
                    AddHandler m_Table.DefaultView.ListChanged, AddressOf Table_ListChanged
                    AddHandler m_Table.RowChanged, AddressOf Table_RowChanged
                End If
                ApplyLayout()
            End Set
        End Property

        ''' <summary>The table a DataSource shows: a DataSet's first table, a DataTable, or Nothing.</summary>
        Friend Shared Function BoundTable(source As Object) As DataTable
            Dim ds As DataSet = TryCast(source, DataSet)
            Return If(ds Is Nothing, TryCast(source, DataTable), If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
        End Function

        ''' <summary>The bound table (for the exporter).</summary>
        Friend ReadOnly Property Table As DataTable
            Get
                Return m_Table
            End Get
        End Property

        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                Return MakeRow(m_View.CurrentRow)
            End Get
        End Property

        ''' <summary>The rows the user selected, in the grid's order.</summary>
        Public ReadOnly Property Selected As SelectedItems
            Get
                Dim rows As New List(Of UltraGridRow)
                For Each r As DataGridViewRow In m_View.Rows
                    If r.Selected AndAlso MakeRow(r) IsNot Nothing Then rows.Add(MakeRow(r))
                Next
                Return New SelectedItems(rows)
            End Get
        End Property

        Private Function MakeRow(r As DataGridViewRow) As UltraGridRow
            If r Is Nothing OrElse r.IsNewRow OrElse Not TypeOf r.DataBoundItem Is DataRowView Then Return Nothing
            Return New UltraGridRow(DirectCast(r.DataBoundItem, DataRowView).Row, DisplayLayout.Bands(0))
        End Function

        Private Sub View_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 Then Return
            Dim row As UltraGridRow = MakeRow(m_View.Rows(e.RowIndex))
            If row IsNot Nothing Then RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(row))
        End Sub

        ''' <summary>
        ''' Adding rows (AllowAddNew): while the grid has the focus, a blank row at the bottom of the table
        ''' takes the new row; left blank, it is dropped again when the focus leaves. The DataGridView's
        ''' own new row is not used: Mono's fails when the row is committed into a bound table.
        ''' </summary>
        Private Sub View_Enter(sender As Object, e As EventArgs)
            Dim o As UltraGridOverride = DisplayLayout.Override
            Dim canAdd As Boolean = o.AllowUpdate <> DefaultableBoolean.False AndAlso (o.AllowAddNew = AllowAddNew.Yes OrElse o.AllowAddNew = AllowAddNew.FixedAddRowOnBottom)
            If m_Table Is Nothing OrElse m_AddRow IsNot Nothing OrElse Not canAdd Then Return
            m_AddRow = m_Table.NewRow()
            m_Table.Rows.Add(m_AddRow)
        End Sub

        ''' <summary>Commits the row being edited to the table when the user leaves the grid.</summary>
        Private Sub View_Leave(sender As Object, e As EventArgs)
            If m_Table Is Nothing Then Return
            m_View.EndEdit()
            m_View.BindingContext(m_View.DataSource).EndCurrentEdit()
            If m_AddRow IsNot Nothing AndAlso m_AddRow.RowState = DataRowState.Added AndAlso IsBlank(m_AddRow) Then m_AddRow.Delete()
            m_AddRow = Nothing
        End Sub

        ''' <summary>Once the blank row is filled in, another one is offered.</summary>
        Private Sub Table_RowChanged(sender As Object, e As DataRowChangeEventArgs)
            If e.Row IsNot m_AddRow OrElse IsBlank(e.Row) Then Return
            m_AddRow = Nothing
            BeginInvoke(New Action(Sub() If m_View.ContainsFocus Then View_Enter(Me, EventArgs.Empty)))
        End Sub

        Private Shared Function IsBlank(row As DataRow) As Boolean
            For Each v As Object In row.ItemArray
                If Convert.ToString(v) <> "" Then Return False
            Next
            Return True
        End Function

        Private Sub Table_ListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs)
            ShowSummaries()
        End Sub

        ''' <summary>
        ''' Applies the Allow... settings, the column settings and the summaries. Only what differs is
        ''' set: the DataGridView resets its rows and selection on some of these even when unchanged.
        ''' </summary>
        Friend Sub ApplyLayout()
            Dim o As UltraGridOverride = DisplayLayout.Override
            Dim canEdit As Boolean = o.AllowUpdate <> DefaultableBoolean.False
            Dim canDelete As Boolean = o.AllowDelete <> DefaultableBoolean.False
            Dim mode As DataGridViewSelectionMode = If(canEdit, DataGridViewSelectionMode.RowHeaderSelect, DataGridViewSelectionMode.FullRowSelect)
            If m_View.ReadOnly = canEdit Then m_View.ReadOnly = Not canEdit
            If m_View.AllowUserToDeleteRows <> canDelete Then m_View.AllowUserToDeleteRows = canDelete
            If m_View.SelectionMode <> mode Then m_View.SelectionMode = mode
            If m_View.RowHeadersVisible <> (o.RowSelectors <> DefaultableBoolean.False) Then m_View.RowHeadersVisible = Not m_View.RowHeadersVisible
            If m_Table IsNot Nothing Then
                For Each c As DataGridViewColumn In m_View.Columns
                    If Not m_Table.Columns.Contains(c.DataPropertyName) Then Continue For
                    Dim caption As String = m_Table.Columns(c.DataPropertyName).Caption
                    If c.HeaderText <> caption Then c.HeaderText = caption
                    Dim col As UltraGridColumn = DisplayLayout.Bands(0).Columns.Find(c.DataPropertyName)
                    If col Is Nothing Then Continue For
                    If c.Visible = col.Hidden Then c.Visible = Not col.Hidden
                    If c.DefaultCellStyle.Format <> col.Format Then c.DefaultCellStyle.Format = col.Format
                    If col.MinWidth > 0 AndAlso c.MinimumWidth <> col.MinWidth Then c.MinimumWidth = col.MinWidth
                    If col.Width > 0 AndAlso c.Width <> Math.Max(col.Width, c.MinimumWidth) Then c.Width = Math.Max(col.Width, c.MinimumWidth)
                Next
            End If
            ShowSummaries()
        End Sub

        ''' <summary>Shows each summary's sum over the table's current rows.</summary>
        Private Sub ShowSummaries()
            Dim sums As New List(Of String)
            If m_Table IsNot Nothing Then
                For Each s As KeyValuePair(Of String, UltraGridColumn) In DisplayLayout.Bands(0).Summaries.Items
                    If Not m_Table.Columns.Contains(s.Value.Key) Then Continue For
                    Dim total As Double = 0, d As Double
                    For Each r As DataRowView In m_Table.DefaultView
                        If Double.TryParse(Convert.ToString(r(s.Value.Key)), d) Then total += d
                    Next
                    sums.Add(m_Table.Columns(s.Value.Key).Caption & " = " & total.ToString(If(s.Value.Format = "", "#,##0.00", s.Value.Format)))
                Next
            End If
            m_Footer.Text = "Sum:  " & String.Join("     ", sums)
            m_Footer.Visible = sums.Count > 0
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
            ApplyLayout()
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down bound to a table: the text shows the DisplayMember column, Value is the chosen row's
    ''' ValueMember column (an empty member means the first column), and the list shows each row's
    ''' visible columns. Without a matching row Value is the typed text, or Nothing when empty. A Text
    ''' or Value set before the list is bound picks its row once it is bound.
    ''' </summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ComponentModel.ISupportInitialize

        Private m_DataSource As Object
        Private m_Table As DataTable
        Private m_Rows As New List(Of DataRow)
        Private m_DisplayMember As String = ""
        Private m_ValueMember As String = ""
        Private m_Style As UltraComboStyle
        Private m_ReadOnly As Boolean
        Private m_HasPending, m_PendingIsValue As Boolean
        Private m_Pending As Object
        Private m_LastValue As Object
        Private m_Busy As Boolean
        Private m_Typed As String = ""

        Public Event ValueChanged As EventHandler
        ''' <summary>Raised on leaving when the text matches no row.</summary>
        Public Event ItemNotInList(sender As Object, e As UltraWinEditors.ValidationErrorEventArgs)
        Public ReadOnly Property DisplayLayout As New UltraGridLayout
        ''' <summary>
        ''' Kept only: the ComboBox underneath has no casing setting, so typed text keeps its case
        ''' here. Infragistics converts it to the chosen casing.
        ''' </summary>
        Public Property CharacterCasing As CharacterCasing
        ''' <summary>When set, the focus stays while the text matches no row.</summary>
        Public Property LimitToList As Boolean

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            DisplayLayout.Bands(0).OnChange = AddressOf SizeList
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(value As Object)
                m_DataSource = value
                m_Table = UltraGrid.BoundTable(value)
                FillList()
            End Set
        End Property

        Public Shadows Property DisplayMember As String
            Get
                Return m_DisplayMember
            End Get
            Set(value As String)
                m_DisplayMember = If(value, "")
                If m_Table IsNot Nothing Then FillList()
            End Set
        End Property

        Public Shadows Property ValueMember As String
            Get
                Return m_ValueMember
            End Get
            Set(value As String)
                m_ValueMember = If(value, "")
                If m_Table IsNot Nothing Then FillList()
            End Set
        End Property

        Public Shadows Property DropDownStyle As UltraComboStyle
            Get
                Return m_Style
            End Get
            Set(value As UltraComboStyle)
                m_Style = value
                MyBase.DropDownStyle = If(value = UltraComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>
        ''' Here ReadOnly disables the control, so it shows greyed and takes no focus. Infragistics'
        ''' ReadOnly leaves the control enabled and only blocks changes to its value.
        ''' </summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return m_ReadOnly
            End Get
            Set(value As Boolean)
                m_ReadOnly = value
                Enabled = Not value
            End Set
        End Property

        Private Function MemberColumn(member As String) As DataColumn
            Return If(member = "", m_Table.Columns(0), m_Table.Columns(member))
        End Function

        ''' <summary>Fills the list from the table, keeping the chosen row, a pending Text or Value, or the text.</summary>
        Private Sub FillList()
            Dim keep As DataRow = SelectedDataRow()
            Dim keepText As String = MyBase.Text
            m_Busy = True
            BeginUpdate()
            Items.Clear()
            m_Rows.Clear()
            DisplayLayout.Bands(0).Table = m_Table
            If m_Table IsNot Nothing Then
                Dim col As DataColumn = MemberColumn(m_DisplayMember)
                For Each r As DataRow In m_Table.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    m_Rows.Add(r)
                    Items.Add(Convert.ToString(r(col)))
                Next
            End If
            EndUpdate()
            SizeList()
            m_Busy = False
            If m_Table Is Nothing Then
                CheckValueChanged()
            ElseIf m_HasPending Then
                m_HasPending = False
                If m_PendingIsValue Then Value = m_Pending Else Text = Convert.ToString(m_Pending)
            ElseIf keep IsNot Nothing AndAlso m_Rows.Contains(keep) Then
                Pick(m_Rows.IndexOf(keep))
                CheckValueChanged()
            Else
                Text = keepText
            End If
        End Sub

        ''' <summary>The index of the first row whose shown text is t (any case); -1 for none or "".</summary>
        Private Function FindText(t As String) As Integer
            If String.IsNullOrEmpty(t) Then Return -1
            For i As Integer = 0 To Items.Count - 1
                If String.Equals(CStr(Items(i)), t, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Private Function SelectedDataRow() As DataRow
            If m_Rows Is Nothing OrElse m_Rows.Count = 0 Then Return Nothing
            Dim i As Integer = SelectedIndex
            If i < 0 OrElse i >= m_Rows.Count OrElse Not String.Equals(CStr(Items(i)), MyBase.Text, StringComparison.OrdinalIgnoreCase) Then i = FindText(MyBase.Text)
            Return If(i >= 0, m_Rows(i), Nothing)
        End Function

        ''' <summary>Chooses row i (or none for -1) without raising ValueChanged.</summary>
        Private Sub Pick(i As Integer)
            Dim wasBusy As Boolean = m_Busy
            m_Busy = True
            SelectedIndex = i
            Dim t As String = If(i >= 0, CStr(Items(i)), "")
            If MyBase.Text <> t Then MyBase.Text = t
            m_Busy = wasBusy
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If m_Rows Is Nothing Then
                    MyBase.Text = value
                ElseIf m_Table Is Nothing Then
                    m_Pending = value : m_PendingIsValue = False : m_HasPending = True
                    MyBase.Text = value
                    CheckValueChanged()
                Else
                    Dim i As Integer = FindText(value)
                    Pick(i)
                    If i < 0 AndAlso m_Style = UltraComboStyle.DropDown Then MyBase.Text = value
                    CheckValueChanged()
                End If
            End Set
        End Property

        ''' <summary>The chosen row's ValueMember value; setting it picks the row whose value matches as text.</summary>
        Public Property Value As Object
            Get
                If m_Table Is Nothing AndAlso m_HasPending AndAlso m_PendingIsValue Then Return m_Pending
                Dim r As DataRow = SelectedDataRow()
                If r IsNot Nothing Then Return r(MemberColumn(m_ValueMember))
                If MyBase.Text = "" Then Return Nothing
                Return MyBase.Text
            End Get
            Set(value As Object)
                Dim t As String = Convert.ToString(value)
                If m_Table Is Nothing Then
                    m_Pending = value : m_PendingIsValue = True : m_HasPending = True
                    If m_Style = UltraComboStyle.DropDown Then MyBase.Text = t
                Else
                    Dim col As DataColumn = MemberColumn(m_ValueMember)
                    Dim found As Integer = -1
                    For i As Integer = 0 To m_Rows.Count - 1
                        If t <> "" AndAlso Convert.ToString(m_Rows(i)(col)) = t Then found = i : Exit For
                    Next
                    Pick(found)
                    If found < 0 AndAlso m_Style = UltraComboStyle.DropDown Then MyBase.Text = t
                End If
                CheckValueChanged()
            End Set
        End Property

        Public ReadOnly Property SelectedRow As UltraGridRow
            Get
                Dim r As DataRow = SelectedDataRow()
                Return If(r Is Nothing, Nothing, New UltraGridRow(r, DisplayLayout.Bands(0)))
            End Get
        End Property

        ''' <summary>Raises ValueChanged when Value differs from the last one raised.</summary>
        Private Sub CheckValueChanged()
            If m_Busy OrElse m_Rows Is Nothing Then Return
            Dim v As Object = Value
            If Object.Equals(v, m_LastValue) Then Return
            m_LastValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckValueChanged()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If m_Rows Is Nothing Then Return
            AutoComplete()
            CheckValueChanged()
        End Sub

        ''' <summary>
        ''' While the user types at the end of the text, completes it to the first row starting with
        ''' it (the added part selected), so typed text picks a row as the callers expect.
        ''' </summary>
        Private Sub AutoComplete()
            If m_Busy Then Return
            Dim t As String = MyBase.Text
            Dim typing As Boolean = ContainsFocus AndAlso m_Style = UltraComboStyle.DropDown AndAlso
                t.Length > m_Typed.Length AndAlso t.StartsWith(m_Typed, StringComparison.OrdinalIgnoreCase) AndAlso SelectionStart = t.Length
            m_Typed = t
            If Not typing Then Return
            For i As Integer = 0 To Items.Count - 1
                Dim s As String = CStr(Items(i))
                If s.Length > t.Length AndAlso s.StartsWith(t, StringComparison.OrdinalIgnoreCase) Then
                    Pick(i)
                    SelectionStart = t.Length
                    SelectionLength = s.Length - t.Length
                    Return
                End If
            Next
        End Sub

        ''' <summary>Text matching a row in another case takes the row's text.</summary>
        Protected Overrides Sub OnValidating(e As ComponentModel.CancelEventArgs)
            Dim i As Integer = FindText(MyBase.Text)
            If i >= 0 AndAlso MyBase.Text <> CStr(Items(i)) Then Pick(i)
            If m_Table IsNot Nothing AndAlso i < 0 AndAlso MyBase.Text <> "" Then
                RaiseEvent ItemNotInList(Me, New UltraWinEditors.ValidationErrorEventArgs())
                If LimitToList AndAlso FindText(MyBase.Text) < 0 AndAlso MyBase.Text <> "" Then e.Cancel = True
            End If
            MyBase.OnValidating(e)
        End Sub

        ''' <summary>The columns the list shows, with their widths.</summary>
        Private Function ShownColumns() As List(Of KeyValuePair(Of String, Integer))
            Dim cols As New List(Of KeyValuePair(Of String, Integer))
            If m_Table Is Nothing Then Return cols
            For Each dc As DataColumn In m_Table.Columns
                Dim c As UltraGridColumn = DisplayLayout.Bands(0).Columns.Find(dc.ColumnName)
                If c Is Nothing Then
                    cols.Add(New KeyValuePair(Of String, Integer)(dc.ColumnName, 100))
                ElseIf Not c.Hidden Then
                    cols.Add(New KeyValuePair(Of String, Integer)(dc.ColumnName, Math.Max(c.MinWidth, If(c.Width > 0, c.Width, 100))))
                End If
            Next
            Return cols
        End Function

        ''' <summary>Makes the list as wide as its shown columns.</summary>
        Private Sub SizeList()
            Dim total As Integer = 0
            For Each c As KeyValuePair(Of String, Integer) In ShownColumns()
                total += c.Value
            Next
            DropDownWidth = Math.Max(Width, total)
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            SizeList()
            MyBase.OnDropDown(e)
        End Sub

        ''' <summary>
        ''' List rows show each shown column's text side by side, at the widths from ShownColumns,
        ''' with no column headers. Infragistics' drop-down is a grid with headers above the rows.
        ''' </summary>
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < m_Rows.Count Then
                Dim fore As Color = If(Enabled, e.ForeColor, SystemColors.GrayText)
                Const flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
                If (e.State And DrawItemState.ComboBoxEdit) <> 0 Then
                    TextRenderer.DrawText(e.Graphics, CStr(Items(e.Index)), e.Font, e.Bounds, fore, flags)
                Else
                    Dim x As Integer = e.Bounds.X
                    For Each c As KeyValuePair(Of String, Integer) In ShownColumns()
                        Dim cell As New Rectangle(x, e.Bounds.Y, c.Value - 4, e.Bounds.Height)
                        TextRenderer.DrawText(e.Graphics, Convert.ToString(m_Rows(e.Index)(c.Key)), e.Font, cell, fore, flags)
                        x += c.Value
                    Next
                End If
            End If
            e.DrawFocusRectangle()
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
