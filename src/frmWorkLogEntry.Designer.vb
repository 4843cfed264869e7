<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkLogEntry

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.m_WorkDateTime = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnNewEntry = New Infragistics.Win.Misc.UltraButton
        Me.btnExit = New Infragistics.Win.Misc.UltraButton
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuOpenDatabase = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ChangeShiftName = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnOverNonPm = New System.Windows.Forms.MenuItem
        Me.mnOverPM = New System.Windows.Forms.MenuItem
        Me.mnDisableCloseWO = New System.Windows.Forms.MenuItem
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.cmdExportToExcel = New Infragistics.Win.Misc.UltraButton
        Me.cmdSearch = New Infragistics.Win.Misc.UltraButton
        Me.lstWorkLog = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
        CType(Me.m_WorkDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.lstWorkLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_WorkDateTime
        '
        Me.m_WorkDateTime.DateTime = New Date(2006, 3, 10, 0, 0, 0, 0)
        Me.m_WorkDateTime.Location = New System.Drawing.Point(136, 16)
        Me.m_WorkDateTime.Name = "m_WorkDateTime"
        Me.m_WorkDateTime.Size = New System.Drawing.Size(144, 21)
        Me.m_WorkDateTime.TabIndex = 1
        Me.m_WorkDateTime.Value = New Date(2006, 3, 10, 0, 0, 0, 0)
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Work Date"
        '
        'btnNewEntry
        '
        Me.btnNewEntry.Location = New System.Drawing.Point(157, 8)
        Me.btnNewEntry.Name = "btnNewEntry"
        Me.btnNewEntry.Size = New System.Drawing.Size(75, 23)
        Me.btnNewEntry.TabIndex = 5
        Me.btnNewEntry.Text = "New Entry"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(319, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOpenDatabase})
        Me.MenuItem1.Text = "&File"
        '
        'MenuOpenDatabase
        '
        Me.MenuOpenDatabase.Index = 0
        Me.MenuOpenDatabase.Text = "&Open Database"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ChangeShiftName})
        Me.MenuItem2.Text = "Edit"
        '
        'ChangeShiftName
        '
        Me.ChangeShiftName.Index = 0
        Me.ChangeShiftName.Text = "Shift List"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnOverNonPm, Me.mnOverPM, Me.mnDisableCloseWO})
        Me.MenuItem3.Text = "Options"
        '
        'mnOverNonPm
        '
        Me.mnOverNonPm.Checked = True
        Me.mnOverNonPm.Index = 0
        Me.mnOverNonPm.Text = "Overwrite Non PM Wo Description"
        '
        'mnOverPM
        '
        Me.mnOverPM.Checked = True
        Me.mnOverPM.Index = 1
        Me.mnOverPM.Text = "Overwrite PM Wo Description"
        '
        'mnDisableCloseWO
        '
        Me.mnDisableCloseWO.Index = 2
        Me.mnDisableCloseWO.Text = "Disable Close Work Orders"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.m_WorkDateTime)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(704, 48)
        Me.UltraGroupBox1.SupportThemes = False
        Me.UltraGroupBox1.TabIndex = 8
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.cmdExportToExcel)
        Me.UltraGroupBox2.Controls.Add(Me.cmdSearch)
        Me.UltraGroupBox2.Controls.Add(Me.btnExit)
        Me.UltraGroupBox2.Controls.Add(Me.btnNewEntry)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 457)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(704, 40)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 9
        '
        'cmdExportToExcel
        '
        Me.cmdExportToExcel.Location = New System.Drawing.Point(400, 8)
        Me.cmdExportToExcel.Name = "cmdExportToExcel"
        Me.cmdExportToExcel.Size = New System.Drawing.Size(116, 23)
        Me.cmdExportToExcel.TabIndex = 9
        Me.cmdExportToExcel.Text = "Export To Excel"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(238, 8)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearch.TabIndex = 8
        Me.cmdSearch.Text = "Search"
        '
        'lstWorkLog
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.DarkSlateBlue
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance6.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.lstWorkLog.DisplayLayout.Appearance = Appearance6
        Me.lstWorkLog.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lstWorkLog.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.SystemColors.Window
        Me.lstWorkLog.DisplayLayout.GroupByBox.Appearance = Appearance7
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lstWorkLog.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance8
        Me.lstWorkLog.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lstWorkLog.DisplayLayout.GroupByBox.PromptAppearance = Appearance9
        Me.lstWorkLog.DisplayLayout.MaxColScrollRegions = 1
        Me.lstWorkLog.DisplayLayout.MaxRowScrollRegions = 1
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstWorkLog.DisplayLayout.Override.ActiveCellAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.SystemColors.Highlight
        Appearance2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lstWorkLog.DisplayLayout.Override.ActiveRowAppearance = Appearance2
        Me.lstWorkLog.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.lstWorkLog.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.lstWorkLog.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstWorkLog.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstWorkLog.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.lstWorkLog.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstWorkLog.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.lstWorkLog.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Me.lstWorkLog.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lstWorkLog.DisplayLayout.Override.CellAppearance = Appearance4
        Me.lstWorkLog.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.lstWorkLog.DisplayLayout.Override.CellPadding = 0
        Me.lstWorkLog.DisplayLayout.Override.ColumnSizingArea = Infragistics.Win.UltraWinGrid.ColumnSizingArea.EntireColumn
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.lstWorkLog.DisplayLayout.Override.GroupByRowAppearance = Appearance14
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Left
        Me.lstWorkLog.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.lstWorkLog.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.lstWorkLog.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.lstWorkLog.DisplayLayout.Override.RowAppearance = Appearance15
        Me.lstWorkLog.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.lstWorkLog.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lstWorkLog.DisplayLayout.Override.TemplateAddRowAppearance = Appearance5
        Me.lstWorkLog.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.lstWorkLog.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.lstWorkLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWorkLog.Location = New System.Drawing.Point(0, 48)
        Me.lstWorkLog.Name = "lstWorkLog"
        Me.lstWorkLog.Size = New System.Drawing.Size(704, 409)
        Me.lstWorkLog.TabIndex = 10
        Me.lstWorkLog.Text = "UltraGrid1"
        '
        'frmWorkLogEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 497)
        Me.Controls.Add(Me.lstWorkLog)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmWorkLogEntry"
        Me.Text = "WorkLog v3.4"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.m_WorkDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.lstWorkLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_WorkDateTime As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnNewEntry As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents MenuOpenDatabase As System.Windows.Forms.MenuItem
    Friend WithEvents lstWorkLog As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeShiftName As System.Windows.Forms.MenuItem
    Friend WithEvents cmdSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdExportToExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnOverNonPm As System.Windows.Forms.MenuItem
    Friend WithEvents mnOverPM As System.Windows.Forms.MenuItem
    Friend WithEvents mnDisableCloseWO As System.Windows.Forms.MenuItem

End Class
