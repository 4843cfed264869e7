Partial Public Class frmSearchCategory
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Assets As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents m_DateRangeTick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents m_AssetNoTick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents m_EmployeeNoTick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents m_StatusTick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents m_Status As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents m_EmployeeNo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents m_StartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents m_EndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents btnSubmitSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.m_DateRangeTick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.m_AssetNoTick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.m_EmployeeNoTick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.m_StatusTick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.m_StartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.m_EndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Assets = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.m_Status = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.m_EmployeeNo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSubmitSearch = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.m_StartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_EndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Assets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_EmployeeNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_DateRangeTick
        '
        Me.m_DateRangeTick.Location = New System.Drawing.Point(47, 48)
        Me.m_DateRangeTick.Name = "m_DateRangeTick"
        Me.m_DateRangeTick.Size = New System.Drawing.Size(120, 20)
        Me.m_DateRangeTick.TabIndex = 0
        Me.m_DateRangeTick.Text = "Date Range"
        '
        'm_AssetNoTick
        '
        Me.m_AssetNoTick.Location = New System.Drawing.Point(47, 80)
        Me.m_AssetNoTick.Name = "m_AssetNoTick"
        Me.m_AssetNoTick.Size = New System.Drawing.Size(120, 20)
        Me.m_AssetNoTick.TabIndex = 1
        Me.m_AssetNoTick.Text = "Asset #"
        '
        'm_EmployeeNoTick
        '
        Me.m_EmployeeNoTick.Location = New System.Drawing.Point(47, 112)
        Me.m_EmployeeNoTick.Name = "m_EmployeeNoTick"
        Me.m_EmployeeNoTick.Size = New System.Drawing.Size(120, 20)
        Me.m_EmployeeNoTick.TabIndex = 2
        Me.m_EmployeeNoTick.Text = "Employee #"
        '
        'm_StatusTick
        '
        Me.m_StatusTick.Location = New System.Drawing.Point(47, 144)
        Me.m_StatusTick.Name = "m_StatusTick"
        Me.m_StatusTick.Size = New System.Drawing.Size(120, 20)
        Me.m_StatusTick.TabIndex = 3
        Me.m_StatusTick.Text = "Status"
        '
        'm_StartDate
        '
        Me.m_StartDate.Location = New System.Drawing.Point(183, 48)
        Me.m_StartDate.Name = "m_StartDate"
        Me.m_StartDate.Size = New System.Drawing.Size(128, 21)
        Me.m_StartDate.TabIndex = 4
        '
        'm_EndDate
        '
        Me.m_EndDate.Location = New System.Drawing.Point(344, 48)
        Me.m_EndDate.Name = "m_EndDate"
        Me.m_EndDate.Size = New System.Drawing.Size(120, 21)
        Me.m_EndDate.TabIndex = 5
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(319, 48)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(24, 16)
        Me.UltraLabel1.TabIndex = 6
        Me.UltraLabel1.Text = "To"
        '
        'm_Assets
        '
        Me.m_Assets.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Assets.DisplayLayout.Appearance = Appearance11
        Me.m_Assets.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.m_Assets.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.GroupByBox.Appearance = Appearance12
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Assets.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.m_Assets.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Assets.DisplayLayout.GroupByBox.PromptAppearance = Appearance14
        Me.m_Assets.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Assets.DisplayLayout.MaxRowScrollRegions = 1
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Assets.DisplayLayout.Override.ActiveCellAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.SystemColors.Highlight
        Appearance16.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Assets.DisplayLayout.Override.ActiveRowAppearance = Appearance16
        Me.m_Assets.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Me.m_Assets.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Assets.DisplayLayout.Override.CellAppearance = Appearance18
        Me.m_Assets.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Assets.DisplayLayout.Override.CellPadding = 0
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.Override.GroupByRowAppearance = Appearance19
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Assets.DisplayLayout.Override.HeaderAppearance = Appearance20
        Me.m_Assets.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Assets.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.m_Assets.DisplayLayout.Override.RowAppearance = Appearance21
        Me.m_Assets.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance22.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Assets.DisplayLayout.Override.TemplateAddRowAppearance = Appearance22
        Me.m_Assets.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Assets.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Assets.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Assets.DisplayMember = ""
        Me.m_Assets.Location = New System.Drawing.Point(183, 80)
        Me.m_Assets.Name = "m_Assets"
        Me.m_Assets.Size = New System.Drawing.Size(200, 21)
        Me.m_Assets.TabIndex = 10
        Me.m_Assets.ValueMember = ""
        '
        'm_Status
        '
        Me.m_Status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Status.DisplayLayout.Appearance = Appearance31
        Me.m_Status.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.m_Status.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance32.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance32.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.GroupByBox.Appearance = Appearance32
        Appearance33.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Status.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance33
        Me.m_Status.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Appearance34.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance34.BackColor2 = System.Drawing.SystemColors.Control
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Status.DisplayLayout.GroupByBox.PromptAppearance = Appearance34
        Me.m_Status.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Status.DisplayLayout.MaxRowScrollRegions = 1
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Status.DisplayLayout.Override.ActiveCellAppearance = Appearance35
        Appearance36.BackColor = System.Drawing.SystemColors.Highlight
        Appearance36.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Status.DisplayLayout.Override.ActiveRowAppearance = Appearance36
        Me.m_Status.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Me.m_Status.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.Override.CardAreaAppearance = Appearance37
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Appearance38.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Status.DisplayLayout.Override.CellAppearance = Appearance38
        Me.m_Status.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Status.DisplayLayout.Override.CellPadding = 0
        Appearance39.BackColor = System.Drawing.SystemColors.Control
        Appearance39.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance39.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.Override.GroupByRowAppearance = Appearance39
        Appearance40.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Status.DisplayLayout.Override.HeaderAppearance = Appearance40
        Me.m_Status.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Status.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.BorderColor = System.Drawing.Color.Silver
        Me.m_Status.DisplayLayout.Override.RowAppearance = Appearance41
        Me.m_Status.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Status.DisplayLayout.Override.TemplateAddRowAppearance = Appearance42
        Me.m_Status.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Status.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Status.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Status.DisplayMember = ""
        Me.m_Status.Location = New System.Drawing.Point(183, 144)
        Me.m_Status.Name = "m_Status"
        Me.m_Status.Size = New System.Drawing.Size(200, 21)
        Me.m_Status.TabIndex = 12
        Me.m_Status.ValueMember = ""
        '
        'm_EmployeeNo
        '
        Me.m_EmployeeNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Appearance51.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_EmployeeNo.DisplayLayout.Appearance = Appearance51
        Me.m_EmployeeNo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.m_EmployeeNo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance52.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance52.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.BorderColor = System.Drawing.SystemColors.Window
        Me.m_EmployeeNo.DisplayLayout.GroupByBox.Appearance = Appearance52
        Appearance53.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_EmployeeNo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance53
        Me.m_EmployeeNo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Appearance54.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance54.BackColor2 = System.Drawing.SystemColors.Control
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance54.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_EmployeeNo.DisplayLayout.GroupByBox.PromptAppearance = Appearance54
        Me.m_EmployeeNo.DisplayLayout.MaxColScrollRegions = 1
        Me.m_EmployeeNo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Appearance55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_EmployeeNo.DisplayLayout.Override.ActiveCellAppearance = Appearance55
        Appearance56.BackColor = System.Drawing.SystemColors.Highlight
        Appearance56.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_EmployeeNo.DisplayLayout.Override.ActiveRowAppearance = Appearance56
        Me.m_EmployeeNo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Me.m_EmployeeNo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.[Dotted]
        Appearance57.BackColor = System.Drawing.SystemColors.Window
        Me.m_EmployeeNo.DisplayLayout.Override.CardAreaAppearance = Appearance57
        Appearance58.BorderColor = System.Drawing.Color.Silver
        Appearance58.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_EmployeeNo.DisplayLayout.Override.CellAppearance = Appearance58
        Me.m_EmployeeNo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_EmployeeNo.DisplayLayout.Override.CellPadding = 0
        Appearance59.BackColor = System.Drawing.SystemColors.Control
        Appearance59.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance59.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance59.BorderColor = System.Drawing.SystemColors.Window
        Me.m_EmployeeNo.DisplayLayout.Override.GroupByRowAppearance = Appearance59
        Appearance60.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_EmployeeNo.DisplayLayout.Override.HeaderAppearance = Appearance60
        Me.m_EmployeeNo.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_EmployeeNo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance61.BackColor = System.Drawing.SystemColors.Window
        Appearance61.BorderColor = System.Drawing.Color.Silver
        Me.m_EmployeeNo.DisplayLayout.Override.RowAppearance = Appearance61
        Me.m_EmployeeNo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance62.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_EmployeeNo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance62
        Me.m_EmployeeNo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_EmployeeNo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_EmployeeNo.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_EmployeeNo.DisplayMember = ""
        Me.m_EmployeeNo.Location = New System.Drawing.Point(183, 112)
        Me.m_EmployeeNo.Name = "m_EmployeeNo"
        Me.m_EmployeeNo.Size = New System.Drawing.Size(200, 21)
        Me.m_EmployeeNo.TabIndex = 11
        Me.m_EmployeeNo.ValueMember = ""
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.btnCancel)
        Me.UltraGroupBox2.Controls.Add(Me.btnSubmitSearch)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 190)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(512, 40)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 21
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(259, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        '
        'btnSubmitSearch
        '
        Me.btnSubmitSearch.Location = New System.Drawing.Point(166, 10)
        Me.btnSubmitSearch.Name = "btnSubmitSearch"
        Me.btnSubmitSearch.Size = New System.Drawing.Size(93, 23)
        Me.btnSubmitSearch.TabIndex = 0
        Me.btnSubmitSearch.Text = "Submit Search"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.m_EmployeeNoTick)
        Me.UltraGroupBox1.Controls.Add(Me.m_AssetNoTick)
        Me.UltraGroupBox1.Controls.Add(Me.m_Assets)
        Me.UltraGroupBox1.Controls.Add(Me.m_StartDate)
        Me.UltraGroupBox1.Controls.Add(Me.m_StatusTick)
        Me.UltraGroupBox1.Controls.Add(Me.m_EndDate)
        Me.UltraGroupBox1.Controls.Add(Me.m_DateRangeTick)
        Me.UltraGroupBox1.Controls.Add(Me.m_EmployeeNo)
        Me.UltraGroupBox1.Controls.Add(Me.m_Status)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(512, 190)
        Me.UltraGroupBox1.SupportThemes = False
        Me.UltraGroupBox1.TabIndex = 22
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(47, 16)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(416, 23)
        Me.UltraLabel2.TabIndex = 21
        Me.UltraLabel2.Text = "Select Search Category (Tick Applicable Category)"
        '
        'frmSearchCategory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 230)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Name = "frmSearchCategory"
        Me.Text = "frmSearchCategory"
        CType(Me.m_StartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_EndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Assets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_EmployeeNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
