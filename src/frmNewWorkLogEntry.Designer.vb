Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel26 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtProbDesc = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtEndTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.txtStartTime = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.m_DateStart = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.cmdNewWo = New Infragistics.Win.Misc.UltraButton()
        Me.cboWorkTrade = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboWorkType = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_ID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.m_Shift = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Location = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnAssetSearch = New Infragistics.Win.Misc.UltraButton()
        Me.btnWOSearch = New Infragistics.Win.Misc.UltraButton()
        Me.m_Comments = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_DownTime = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_FailureCode = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Done = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Assets = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Hours = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.m_WorkorderNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_Employee = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLaborId = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFailureCodeDesc = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.m_Status = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.cmdCalculateManHours = New Infragistics.Win.Misc.UltraButton()
        Me.txtEmployeeName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtLocationDesc = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.m_DateEnd = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.txtAssetNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.lstPartList = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdAdd = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel20 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel19 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTtlPrice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAvgPrice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel18 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPartQty = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboPartDescription = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.cboPartNo = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmdDeleteDi = New Infragistics.Win.Misc.UltraButton()
        Me.lstDirectList = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdDIAdd = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel25 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDITtlPrice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel24 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDiUnitPrice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel23 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDiQty = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel22 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtDiPoNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel21 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDirectIssue = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.WorkLogFrame = New Infragistics.Win.Misc.UltraGroupBox()
        Me.tbWorkLog = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtProbDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DateStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWorkTrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWorkType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Shift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Location, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Comments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DownTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_FailureCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Done, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Assets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_WorkorderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLaborId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFailureCodeDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DateEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssetNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.lstPartList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTtlPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvgPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPartDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPartNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.lstDirectList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDITtlPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiUnitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiPoNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDirectIssue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WorkLogFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WorkLogFrame.SuspendLayout()
        CType(Me.tbWorkLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbWorkLog.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel26)
        Me.UltraTabPageControl1.Controls.Add(Me.txtProbDesc)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEndTime)
        Me.UltraTabPageControl1.Controls.Add(Me.txtStartTime)
        Me.UltraTabPageControl1.Controls.Add(Me.m_DateStart)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdNewWo)
        Me.UltraTabPageControl1.Controls.Add(Me.cboWorkTrade)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl1.Controls.Add(Me.cboWorkType)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl1.Controls.Add(Me.m_ID)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Shift)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Location)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.btnAssetSearch)
        Me.UltraTabPageControl1.Controls.Add(Me.btnWOSearch)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Comments)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.m_DownTime)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl1.Controls.Add(Me.m_FailureCode)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Done)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Assets)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Hours)
        Me.UltraTabPageControl1.Controls.Add(Me.m_WorkorderNo)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Employee)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLaborId)
        Me.UltraTabPageControl1.Controls.Add(Me.txtFailureCodeDesc)
        Me.UltraTabPageControl1.Controls.Add(Me.m_Status)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdCalculateManHours)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEmployeeName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLocationDesc)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.m_DateEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAssetNo)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(668, 507)
        '
        'UltraLabel26
        '
        Me.UltraLabel26.Location = New System.Drawing.Point(24, 350)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(100, 38)
        Me.UltraLabel26.TabIndex = 45
        Me.UltraLabel26.Text = "Problem Description :"
        '
        'txtProbDesc
        '
        Me.txtProbDesc.AutoSize = True
        Me.txtProbDesc.Location = New System.Drawing.Point(136, 348)
        Me.txtProbDesc.Multiline = True
        Me.txtProbDesc.Name = "txtProbDesc"
        Me.txtProbDesc.Size = New System.Drawing.Size(523, 68)
        Me.txtProbDesc.TabIndex = 15
        '
        'txtEndTime
        '
        Me.txtEndTime.EditAs = CType(8, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.txtEndTime.Location = New System.Drawing.Point(344, 81)
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.Size = New System.Drawing.Size(56, 20)
        Me.txtEndTime.TabIndex = 43
        Me.txtEndTime.Text = ":"
        '
        'txtStartTime
        '
        Me.txtStartTime.EditAs = CType(8, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.txtStartTime.Location = New System.Drawing.Point(344, 57)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(56, 20)
        Me.txtStartTime.TabIndex = 42
        Me.txtStartTime.Text = ":"
        '
        'm_DateStart
        '
        Me.m_DateStart.Location = New System.Drawing.Point(136, 57)
        Me.m_DateStart.MaskInput = "{date} {time}"
        Me.m_DateStart.Name = "m_DateStart"
        Me.m_DateStart.Size = New System.Drawing.Size(200, 21)
        Me.m_DateStart.TabIndex = 3
        '
        'cmdNewWo
        '
        Me.cmdNewWo.Location = New System.Drawing.Point(424, 129)
        Me.cmdNewWo.Name = "cmdNewWo"
        Me.cmdNewWo.Size = New System.Drawing.Size(75, 23)
        Me.cmdNewWo.TabIndex = 31
        Me.cmdNewWo.Text = "New WO"
        '
        'cboWorkTrade
        '
        Me.cboWorkTrade.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboWorkTrade.DisplayLayout.Appearance = Appearance1
        Me.cboWorkTrade.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboWorkTrade.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.cboWorkTrade.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboWorkTrade.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.cboWorkTrade.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboWorkTrade.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.cboWorkTrade.DisplayLayout.MaxColScrollRegions = 1
        Me.cboWorkTrade.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboWorkTrade.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboWorkTrade.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.cboWorkTrade.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboWorkTrade.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.cboWorkTrade.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboWorkTrade.DisplayLayout.Override.CellAppearance = Appearance8
        Me.cboWorkTrade.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboWorkTrade.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.cboWorkTrade.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboWorkTrade.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.cboWorkTrade.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboWorkTrade.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.cboWorkTrade.DisplayLayout.Override.RowAppearance = Appearance11
        Me.cboWorkTrade.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboWorkTrade.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.cboWorkTrade.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboWorkTrade.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboWorkTrade.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboWorkTrade.DisplayMember = ""
        Me.cboWorkTrade.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboWorkTrade.Location = New System.Drawing.Point(136, 201)
        Me.cboWorkTrade.Name = "cboWorkTrade"
        Me.cboWorkTrade.Size = New System.Drawing.Size(200, 21)
        Me.cboWorkTrade.TabIndex = 9
        Me.cboWorkTrade.ValueMember = ""
        '
        'UltraLabel13
        '
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel13.Appearance = Appearance13
        Me.UltraLabel13.Location = New System.Drawing.Point(24, 201)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel13.TabIndex = 29
        Me.UltraLabel13.Text = "Work Trade  :"
        '
        'cboWorkType
        '
        Me.cboWorkType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboWorkType.DisplayLayout.Appearance = Appearance14
        Me.cboWorkType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboWorkType.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.cboWorkType.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboWorkType.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.cboWorkType.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboWorkType.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.cboWorkType.DisplayLayout.MaxColScrollRegions = 1
        Me.cboWorkType.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboWorkType.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboWorkType.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.cboWorkType.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboWorkType.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.cboWorkType.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboWorkType.DisplayLayout.Override.CellAppearance = Appearance21
        Me.cboWorkType.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboWorkType.DisplayLayout.Override.CellPadding = 0
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.cboWorkType.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboWorkType.DisplayLayout.Override.HeaderAppearance = Appearance23
        Me.cboWorkType.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboWorkType.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.cboWorkType.DisplayLayout.Override.RowAppearance = Appearance24
        Me.cboWorkType.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboWorkType.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.cboWorkType.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboWorkType.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboWorkType.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboWorkType.DisplayMember = ""
        Me.cboWorkType.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboWorkType.Location = New System.Drawing.Point(136, 177)
        Me.cboWorkType.Name = "cboWorkType"
        Me.cboWorkType.Size = New System.Drawing.Size(200, 21)
        Me.cboWorkType.TabIndex = 8
        Me.cboWorkType.ValueMember = ""
        '
        'UltraLabel12
        '
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel12.Appearance = Appearance26
        Me.UltraLabel12.Location = New System.Drawing.Point(24, 177)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel12.TabIndex = 27
        Me.UltraLabel12.Text = "Work Type :"
        '
        'm_ID
        '
        Me.m_ID.AutoSize = True
        Me.m_ID.Location = New System.Drawing.Point(344, 9)
        Me.m_ID.Name = "m_ID"
        Me.m_ID.Size = New System.Drawing.Size(56, 21)
        Me.m_ID.TabIndex = 25
        Me.m_ID.Visible = False
        '
        'm_Shift
        '
        Me.m_Shift.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Shift.DisplayLayout.Appearance = Appearance27
        Me.m_Shift.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Shift.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Shift.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Shift.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance29
        Me.m_Shift.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance30.BackColor2 = System.Drawing.SystemColors.Control
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Shift.DisplayLayout.GroupByBox.PromptAppearance = Appearance30
        Me.m_Shift.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Shift.DisplayLayout.MaxRowScrollRegions = 1
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Shift.DisplayLayout.Override.ActiveCellAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Highlight
        Appearance32.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Shift.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.m_Shift.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Shift.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.m_Shift.DisplayLayout.Override.CardAreaAppearance = Appearance33
        Appearance34.BorderColor = System.Drawing.Color.Silver
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Shift.DisplayLayout.Override.CellAppearance = Appearance34
        Me.m_Shift.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Shift.DisplayLayout.Override.CellPadding = 0
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Shift.DisplayLayout.Override.GroupByRowAppearance = Appearance35
        Appearance36.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Shift.DisplayLayout.Override.HeaderAppearance = Appearance36
        Me.m_Shift.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Shift.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Me.m_Shift.DisplayLayout.Override.RowAppearance = Appearance37
        Me.m_Shift.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Shift.DisplayLayout.Override.TemplateAddRowAppearance = Appearance38
        Me.m_Shift.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Shift.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Shift.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Shift.DisplayMember = ""
        Me.m_Shift.Location = New System.Drawing.Point(136, 9)
        Me.m_Shift.Name = "m_Shift"
        Me.m_Shift.Size = New System.Drawing.Size(200, 21)
        Me.m_Shift.TabIndex = 1
        Me.m_Shift.ValueMember = ""
        '
        'UltraLabel11
        '
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel11.Appearance = Appearance39
        Me.UltraLabel11.Location = New System.Drawing.Point(24, 9)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel11.TabIndex = 23
        Me.UltraLabel11.Text = "Shift :"
        '
        'm_Location
        '
        Me.m_Location.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Appearance40.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Location.DisplayLayout.Appearance = Appearance40
        Me.m_Location.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Location.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance41.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Location.DisplayLayout.GroupByBox.Appearance = Appearance41
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Location.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance42
        Me.m_Location.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Location.DisplayLayout.GroupByBox.PromptAppearance = Appearance43
        Me.m_Location.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Location.DisplayLayout.MaxRowScrollRegions = 1
        Appearance44.BackColor = System.Drawing.SystemColors.Window
        Appearance44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Location.DisplayLayout.Override.ActiveCellAppearance = Appearance44
        Appearance45.BackColor = System.Drawing.SystemColors.Highlight
        Appearance45.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Location.DisplayLayout.Override.ActiveRowAppearance = Appearance45
        Me.m_Location.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.m_Location.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Location.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Me.m_Location.DisplayLayout.Override.CardAreaAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.Silver
        Appearance47.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Location.DisplayLayout.Override.CellAppearance = Appearance47
        Me.m_Location.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Location.DisplayLayout.Override.CellPadding = 0
        Appearance48.BackColor = System.Drawing.SystemColors.Control
        Appearance48.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance48.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Location.DisplayLayout.Override.GroupByRowAppearance = Appearance48
        Appearance49.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Location.DisplayLayout.Override.HeaderAppearance = Appearance49
        Me.m_Location.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Location.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance50.BackColor = System.Drawing.SystemColors.Window
        Appearance50.BorderColor = System.Drawing.Color.Silver
        Me.m_Location.DisplayLayout.Override.RowAppearance = Appearance50
        Me.m_Location.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance51.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Location.DisplayLayout.Override.TemplateAddRowAppearance = Appearance51
        Me.m_Location.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Location.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Location.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Location.DisplayMember = ""
        Me.m_Location.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.m_Location.Location = New System.Drawing.Point(136, 249)
        Me.m_Location.Name = "m_Location"
        Me.m_Location.Size = New System.Drawing.Size(200, 21)
        Me.m_Location.TabIndex = 11
        Me.m_Location.ValueMember = ""
        '
        'UltraLabel10
        '
        Appearance52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel10.Appearance = Appearance52
        Me.UltraLabel10.Location = New System.Drawing.Point(24, 249)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel10.TabIndex = 21
        Me.UltraLabel10.Text = "Location"
        '
        'btnAssetSearch
        '
        Me.btnAssetSearch.Location = New System.Drawing.Point(584, 225)
        Me.btnAssetSearch.Name = "btnAssetSearch"
        Me.btnAssetSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnAssetSearch.TabIndex = 19
        Me.btnAssetSearch.Text = "Search"
        '
        'btnWOSearch
        '
        Me.btnWOSearch.Location = New System.Drawing.Point(344, 129)
        Me.btnWOSearch.Name = "btnWOSearch"
        Me.btnWOSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnWOSearch.TabIndex = 18
        Me.btnWOSearch.Text = "Search"
        '
        'm_Comments
        '
        Me.m_Comments.AcceptsReturn = True
        Me.m_Comments.AutoSize = True
        Me.m_Comments.Location = New System.Drawing.Point(136, 422)
        Me.m_Comments.Multiline = True
        Me.m_Comments.Name = "m_Comments"
        Me.m_Comments.Size = New System.Drawing.Size(523, 79)
        Me.m_Comments.TabIndex = 16
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Location = New System.Drawing.Point(24, 422)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel9.TabIndex = 16
        Me.UltraLabel9.Text = "Comments : "
        '
        'm_DownTime
        '
        Me.m_DownTime.AutoSize = True
        Me.m_DownTime.Location = New System.Drawing.Point(136, 321)
        Me.m_DownTime.Name = "m_DownTime"
        Me.m_DownTime.Size = New System.Drawing.Size(200, 21)
        Me.m_DownTime.TabIndex = 14
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Location = New System.Drawing.Point(24, 321)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel8.TabIndex = 14
        Me.UltraLabel8.Text = "Downtime (Hrs)"
        '
        'm_FailureCode
        '
        Me.m_FailureCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance53.BackColor = System.Drawing.SystemColors.Window
        Appearance53.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_FailureCode.DisplayLayout.Appearance = Appearance53
        Me.m_FailureCode.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_FailureCode.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance54.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance54.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.BorderColor = System.Drawing.SystemColors.Window
        Me.m_FailureCode.DisplayLayout.GroupByBox.Appearance = Appearance54
        Appearance55.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_FailureCode.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance55
        Me.m_FailureCode.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance56.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance56.BackColor2 = System.Drawing.SystemColors.Control
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance56.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_FailureCode.DisplayLayout.GroupByBox.PromptAppearance = Appearance56
        Me.m_FailureCode.DisplayLayout.MaxColScrollRegions = 1
        Me.m_FailureCode.DisplayLayout.MaxRowScrollRegions = 1
        Appearance57.BackColor = System.Drawing.SystemColors.Window
        Appearance57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_FailureCode.DisplayLayout.Override.ActiveCellAppearance = Appearance57
        Appearance58.BackColor = System.Drawing.SystemColors.Highlight
        Appearance58.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_FailureCode.DisplayLayout.Override.ActiveRowAppearance = Appearance58
        Me.m_FailureCode.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.m_FailureCode.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_FailureCode.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance59.BackColor = System.Drawing.SystemColors.Window
        Me.m_FailureCode.DisplayLayout.Override.CardAreaAppearance = Appearance59
        Appearance60.BorderColor = System.Drawing.Color.Silver
        Appearance60.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_FailureCode.DisplayLayout.Override.CellAppearance = Appearance60
        Me.m_FailureCode.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_FailureCode.DisplayLayout.Override.CellPadding = 0
        Appearance61.BackColor = System.Drawing.SystemColors.Control
        Appearance61.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance61.BorderColor = System.Drawing.SystemColors.Window
        Me.m_FailureCode.DisplayLayout.Override.GroupByRowAppearance = Appearance61
        Appearance62.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_FailureCode.DisplayLayout.Override.HeaderAppearance = Appearance62
        Me.m_FailureCode.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_FailureCode.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance63.BackColor = System.Drawing.SystemColors.Window
        Appearance63.BorderColor = System.Drawing.Color.Silver
        Me.m_FailureCode.DisplayLayout.Override.RowAppearance = Appearance63
        Me.m_FailureCode.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance64.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_FailureCode.DisplayLayout.Override.TemplateAddRowAppearance = Appearance64
        Me.m_FailureCode.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_FailureCode.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_FailureCode.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_FailureCode.DisplayMember = ""
        Me.m_FailureCode.Location = New System.Drawing.Point(136, 297)
        Me.m_FailureCode.Name = "m_FailureCode"
        Me.m_FailureCode.Size = New System.Drawing.Size(200, 21)
        Me.m_FailureCode.TabIndex = 13
        Me.m_FailureCode.ValueMember = ""
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Location = New System.Drawing.Point(24, 297)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel7.TabIndex = 12
        Me.UltraLabel7.Text = "Failure Code :"
        '
        'm_Done
        '
        Me.m_Done.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Appearance65.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Done.DisplayLayout.Appearance = Appearance65
        Me.m_Done.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Done.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance66.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance66.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance66.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Done.DisplayLayout.GroupByBox.Appearance = Appearance66
        Appearance67.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Done.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance67
        Me.m_Done.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance68.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance68.BackColor2 = System.Drawing.SystemColors.Control
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance68.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Done.DisplayLayout.GroupByBox.PromptAppearance = Appearance68
        Me.m_Done.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Done.DisplayLayout.MaxRowScrollRegions = 1
        Appearance69.BackColor = System.Drawing.SystemColors.Window
        Appearance69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Done.DisplayLayout.Override.ActiveCellAppearance = Appearance69
        Appearance70.BackColor = System.Drawing.SystemColors.Highlight
        Appearance70.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Done.DisplayLayout.Override.ActiveRowAppearance = Appearance70
        Me.m_Done.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Done.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance71.BackColor = System.Drawing.SystemColors.Window
        Me.m_Done.DisplayLayout.Override.CardAreaAppearance = Appearance71
        Appearance72.BorderColor = System.Drawing.Color.Silver
        Appearance72.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Done.DisplayLayout.Override.CellAppearance = Appearance72
        Me.m_Done.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Done.DisplayLayout.Override.CellPadding = 0
        Appearance73.BackColor = System.Drawing.SystemColors.Control
        Appearance73.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance73.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Done.DisplayLayout.Override.GroupByRowAppearance = Appearance73
        Appearance74.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Done.DisplayLayout.Override.HeaderAppearance = Appearance74
        Me.m_Done.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Done.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance75.BackColor = System.Drawing.SystemColors.Window
        Appearance75.BorderColor = System.Drawing.Color.Silver
        Me.m_Done.DisplayLayout.Override.RowAppearance = Appearance75
        Me.m_Done.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance76.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Done.DisplayLayout.Override.TemplateAddRowAppearance = Appearance76
        Me.m_Done.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Done.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Done.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Done.DisplayMember = ""
        Me.m_Done.Location = New System.Drawing.Point(136, 273)
        Me.m_Done.Name = "m_Done"
        Me.m_Done.Size = New System.Drawing.Size(200, 21)
        Me.m_Done.TabIndex = 12
        Me.m_Done.ValueMember = ""
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(24, 273)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel6.TabIndex = 10
        Me.UltraLabel6.Text = "Done : "
        '
        'm_Assets
        '
        Me.m_Assets.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance77.BackColor = System.Drawing.SystemColors.Window
        Appearance77.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Assets.DisplayLayout.Appearance = Appearance77
        Me.m_Assets.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Assets.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance78.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance78.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance78.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.GroupByBox.Appearance = Appearance78
        Appearance79.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Assets.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance79
        Me.m_Assets.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance80.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance80.BackColor2 = System.Drawing.SystemColors.Control
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance80.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Assets.DisplayLayout.GroupByBox.PromptAppearance = Appearance80
        Me.m_Assets.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Assets.DisplayLayout.MaxRowScrollRegions = 1
        Appearance81.BackColor = System.Drawing.SystemColors.Window
        Appearance81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Assets.DisplayLayout.Override.ActiveCellAppearance = Appearance81
        Appearance82.BackColor = System.Drawing.SystemColors.Highlight
        Appearance82.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Assets.DisplayLayout.Override.ActiveRowAppearance = Appearance82
        Me.m_Assets.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.m_Assets.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Assets.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance83.BackColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.Override.CardAreaAppearance = Appearance83
        Appearance84.BorderColor = System.Drawing.Color.Silver
        Appearance84.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Assets.DisplayLayout.Override.CellAppearance = Appearance84
        Me.m_Assets.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Assets.DisplayLayout.Override.CellPadding = 0
        Appearance85.BackColor = System.Drawing.SystemColors.Control
        Appearance85.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance85.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance85.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Assets.DisplayLayout.Override.GroupByRowAppearance = Appearance85
        Appearance86.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Assets.DisplayLayout.Override.HeaderAppearance = Appearance86
        Me.m_Assets.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Assets.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance87.BackColor = System.Drawing.SystemColors.Window
        Appearance87.BorderColor = System.Drawing.Color.Silver
        Me.m_Assets.DisplayLayout.Override.RowAppearance = Appearance87
        Me.m_Assets.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance88.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Assets.DisplayLayout.Override.TemplateAddRowAppearance = Appearance88
        Me.m_Assets.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Assets.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Assets.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Assets.DisplayMember = ""
        Me.m_Assets.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.m_Assets.Location = New System.Drawing.Point(136, 225)
        Me.m_Assets.Name = "m_Assets"
        Me.m_Assets.Size = New System.Drawing.Size(200, 21)
        Me.m_Assets.TabIndex = 10
        Me.m_Assets.ValueMember = ""
        '
        'UltraLabel3
        '
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel3.Appearance = Appearance89
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 129)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Work Order # :"
        '
        'm_Hours
        '
        Me.m_Hours.AutoSize = True
        Me.m_Hours.Location = New System.Drawing.Point(136, 105)
        Me.m_Hours.Name = "m_Hours"
        Me.m_Hours.Size = New System.Drawing.Size(200, 21)
        Me.m_Hours.TabIndex = 5
        '
        'm_WorkorderNo
        '
        Me.m_WorkorderNo.AutoSize = True
        Me.m_WorkorderNo.Location = New System.Drawing.Point(136, 129)
        Me.m_WorkorderNo.Name = "m_WorkorderNo"
        Me.m_WorkorderNo.ReadOnly = True
        Me.m_WorkorderNo.Size = New System.Drawing.Size(200, 21)
        Me.m_WorkorderNo.TabIndex = 6
        '
        'UltraLabel1
        '
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel1.Appearance = Appearance90
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 33)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Employee :"
        '
        'UltraLabel4
        '
        Appearance91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel4.Appearance = Appearance91
        Me.UltraLabel4.Location = New System.Drawing.Point(24, 153)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel4.TabIndex = 6
        Me.UltraLabel4.Text = "Status :"
        '
        'm_Employee
        '
        Me.m_Employee.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance92.BackColor = System.Drawing.SystemColors.Window
        Appearance92.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Employee.DisplayLayout.Appearance = Appearance92
        Me.m_Employee.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.m_Employee.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Employee.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance93.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance93.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance93.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Employee.DisplayLayout.GroupByBox.Appearance = Appearance93
        Appearance94.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Employee.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance94
        Me.m_Employee.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance95.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance95.BackColor2 = System.Drawing.SystemColors.Control
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance95.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Employee.DisplayLayout.GroupByBox.PromptAppearance = Appearance95
        Me.m_Employee.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Employee.DisplayLayout.MaxRowScrollRegions = 1
        Appearance96.BackColor = System.Drawing.SystemColors.Window
        Appearance96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Employee.DisplayLayout.Override.ActiveCellAppearance = Appearance96
        Appearance97.BackColor = System.Drawing.SystemColors.Highlight
        Appearance97.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Employee.DisplayLayout.Override.ActiveRowAppearance = Appearance97
        Me.m_Employee.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Me.m_Employee.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Employee.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance98.BackColor = System.Drawing.SystemColors.Window
        Me.m_Employee.DisplayLayout.Override.CardAreaAppearance = Appearance98
        Appearance99.BorderColor = System.Drawing.Color.Silver
        Appearance99.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Employee.DisplayLayout.Override.CellAppearance = Appearance99
        Me.m_Employee.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Employee.DisplayLayout.Override.CellPadding = 0
        Appearance100.BackColor = System.Drawing.SystemColors.Control
        Appearance100.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance100.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance100.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance100.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Employee.DisplayLayout.Override.GroupByRowAppearance = Appearance100
        Appearance101.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Employee.DisplayLayout.Override.HeaderAppearance = Appearance101
        Me.m_Employee.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Employee.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance102.BackColor = System.Drawing.SystemColors.Window
        Appearance102.BorderColor = System.Drawing.Color.Silver
        Me.m_Employee.DisplayLayout.Override.RowAppearance = Appearance102
        Me.m_Employee.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance103.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Employee.DisplayLayout.Override.TemplateAddRowAppearance = Appearance103
        Me.m_Employee.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Employee.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Employee.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Employee.DisplayMember = ""
        Me.m_Employee.Location = New System.Drawing.Point(136, 33)
        Me.m_Employee.Name = "m_Employee"
        Me.m_Employee.Size = New System.Drawing.Size(200, 21)
        Me.m_Employee.TabIndex = 2
        Me.m_Employee.ValueMember = ""
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 105)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Hours :"
        '
        'txtLaborId
        '
        Me.txtLaborId.AutoSize = True
        Me.txtLaborId.Location = New System.Drawing.Point(408, 9)
        Me.txtLaborId.Name = "txtLaborId"
        Me.txtLaborId.Size = New System.Drawing.Size(32, 21)
        Me.txtLaborId.TabIndex = 41
        Me.txtLaborId.Visible = False
        '
        'txtFailureCodeDesc
        '
        Me.txtFailureCodeDesc.AutoSize = True
        Me.txtFailureCodeDesc.Location = New System.Drawing.Point(344, 297)
        Me.txtFailureCodeDesc.Name = "txtFailureCodeDesc"
        Me.txtFailureCodeDesc.ReadOnly = True
        Me.txtFailureCodeDesc.Size = New System.Drawing.Size(232, 21)
        Me.txtFailureCodeDesc.TabIndex = 40
        '
        'm_Status
        '
        Me.m_Status.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance104.BackColor = System.Drawing.SystemColors.Window
        Appearance104.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.m_Status.DisplayLayout.Appearance = Appearance104
        Me.m_Status.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.m_Status.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance105.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance105.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance105.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance105.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.GroupByBox.Appearance = Appearance105
        Appearance106.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Status.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance106
        Me.m_Status.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance107.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance107.BackColor2 = System.Drawing.SystemColors.Control
        Appearance107.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance107.ForeColor = System.Drawing.SystemColors.GrayText
        Me.m_Status.DisplayLayout.GroupByBox.PromptAppearance = Appearance107
        Me.m_Status.DisplayLayout.MaxColScrollRegions = 1
        Me.m_Status.DisplayLayout.MaxRowScrollRegions = 1
        Appearance108.BackColor = System.Drawing.SystemColors.Window
        Appearance108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Status.DisplayLayout.Override.ActiveCellAppearance = Appearance108
        Appearance109.BackColor = System.Drawing.SystemColors.Highlight
        Appearance109.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.m_Status.DisplayLayout.Override.ActiveRowAppearance = Appearance109
        Me.m_Status.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.m_Status.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance110.BackColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.Override.CardAreaAppearance = Appearance110
        Appearance111.BorderColor = System.Drawing.Color.Silver
        Appearance111.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.m_Status.DisplayLayout.Override.CellAppearance = Appearance111
        Me.m_Status.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.m_Status.DisplayLayout.Override.CellPadding = 0
        Appearance112.BackColor = System.Drawing.SystemColors.Control
        Appearance112.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance112.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance112.BorderColor = System.Drawing.SystemColors.Window
        Me.m_Status.DisplayLayout.Override.GroupByRowAppearance = Appearance112
        Appearance113.TextHAlign = Infragistics.Win.HAlign.Left
        Me.m_Status.DisplayLayout.Override.HeaderAppearance = Appearance113
        Me.m_Status.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.m_Status.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance114.BackColor = System.Drawing.SystemColors.Window
        Appearance114.BorderColor = System.Drawing.Color.Silver
        Me.m_Status.DisplayLayout.Override.RowAppearance = Appearance114
        Me.m_Status.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance115.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_Status.DisplayLayout.Override.TemplateAddRowAppearance = Appearance115
        Me.m_Status.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.m_Status.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.m_Status.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.m_Status.DisplayMember = ""
        Me.m_Status.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.m_Status.Location = New System.Drawing.Point(136, 153)
        Me.m_Status.Name = "m_Status"
        Me.m_Status.Size = New System.Drawing.Size(200, 21)
        Me.m_Status.TabIndex = 7
        Me.m_Status.ValueMember = ""
        '
        'cmdCalculateManHours
        '
        Me.cmdCalculateManHours.Location = New System.Drawing.Point(344, 105)
        Me.cmdCalculateManHours.Name = "cmdCalculateManHours"
        Me.cmdCalculateManHours.Size = New System.Drawing.Size(75, 23)
        Me.cmdCalculateManHours.TabIndex = 39
        Me.cmdCalculateManHours.Text = "Calculate"
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.AutoSize = True
        Me.txtEmployeeName.Location = New System.Drawing.Point(344, 33)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.ReadOnly = True
        Me.txtEmployeeName.Size = New System.Drawing.Size(232, 21)
        Me.txtEmployeeName.TabIndex = 38
        '
        'txtLocationDesc
        '
        Me.txtLocationDesc.AutoSize = True
        Me.txtLocationDesc.Location = New System.Drawing.Point(344, 249)
        Me.txtLocationDesc.Name = "txtLocationDesc"
        Me.txtLocationDesc.ReadOnly = True
        Me.txtLocationDesc.Size = New System.Drawing.Size(232, 21)
        Me.txtLocationDesc.TabIndex = 37
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Location = New System.Drawing.Point(24, 81)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel16.TabIndex = 36
        Me.UltraLabel16.Text = "Date End"
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Location = New System.Drawing.Point(24, 57)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel15.TabIndex = 35
        Me.UltraLabel15.Text = "Date Start"
        '
        'UltraLabel5
        '
        Appearance116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraLabel5.Appearance = Appearance116
        Me.UltraLabel5.Location = New System.Drawing.Point(24, 225)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(100, 16)
        Me.UltraLabel5.TabIndex = 8
        Me.UltraLabel5.Text = "Asset :"
        '
        'm_DateEnd
        '
        Me.m_DateEnd.Location = New System.Drawing.Point(136, 81)
        Me.m_DateEnd.MaskInput = "{date} {time}"
        Me.m_DateEnd.Name = "m_DateEnd"
        Me.m_DateEnd.Size = New System.Drawing.Size(200, 21)
        Me.m_DateEnd.TabIndex = 4
        '
        'txtAssetNo
        '
        Me.txtAssetNo.AutoSize = True
        Me.txtAssetNo.Location = New System.Drawing.Point(344, 225)
        Me.txtAssetNo.Name = "txtAssetNo"
        Me.txtAssetNo.ReadOnly = True
        Me.txtAssetNo.Size = New System.Drawing.Size(232, 21)
        Me.txtAssetNo.TabIndex = 26
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.cmdDelete)
        Me.UltraTabPageControl2.Controls.Add(Me.lstPartList)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdAdd)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel20)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel19)
        Me.UltraTabPageControl2.Controls.Add(Me.txtTtlPrice)
        Me.UltraTabPageControl2.Controls.Add(Me.txtAvgPrice)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel18)
        Me.UltraTabPageControl2.Controls.Add(Me.txtPartQty)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl2.Controls.Add(Me.cboPartDescription)
        Me.UltraTabPageControl2.Controls.Add(Me.cboPartNo)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(668, 507)
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(16, 481)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(96, 23)
        Me.cmdDelete.TabIndex = 12
        Me.cmdDelete.Text = "&Delete"
        '
        'lstPartList
        '
        Appearance117.BackColor = System.Drawing.Color.White
        Appearance117.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance117.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance117.ForeColor = System.Drawing.Color.Black
        Me.lstPartList.DisplayLayout.Appearance = Appearance117
        Me.lstPartList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lstPartList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance118.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance118.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance118.BorderColor = System.Drawing.SystemColors.Window
        Me.lstPartList.DisplayLayout.GroupByBox.Appearance = Appearance118
        Appearance119.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lstPartList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance119
        Me.lstPartList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance120.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance120.BackColor2 = System.Drawing.SystemColors.Control
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance120.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lstPartList.DisplayLayout.GroupByBox.PromptAppearance = Appearance120
        Me.lstPartList.DisplayLayout.InterBandSpacing = 10
        Me.lstPartList.DisplayLayout.MaxColScrollRegions = 1
        Me.lstPartList.DisplayLayout.MaxRowScrollRegions = 1
        Appearance121.BackColor = System.Drawing.SystemColors.Window
        Appearance121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstPartList.DisplayLayout.Override.ActiveCellAppearance = Appearance121
        Appearance122.BackColor = System.Drawing.SystemColors.Highlight
        Appearance122.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lstPartList.DisplayLayout.Override.ActiveRowAppearance = Appearance122
        Me.lstPartList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.lstPartList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstPartList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstPartList.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.lstPartList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstPartList.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.lstPartList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance123.BackColor = System.Drawing.Color.Transparent
        Me.lstPartList.DisplayLayout.Override.CardAreaAppearance = Appearance123
        Appearance124.BorderColor = System.Drawing.Color.Silver
        Appearance124.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lstPartList.DisplayLayout.Override.CellAppearance = Appearance124
        Me.lstPartList.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.lstPartList.DisplayLayout.Override.CellPadding = 0
        Appearance125.BackColor = System.Drawing.SystemColors.Control
        Appearance125.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance125.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance125.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance125.BorderColor = System.Drawing.SystemColors.Window
        Me.lstPartList.DisplayLayout.Override.GroupByRowAppearance = Appearance125
        Appearance126.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance126.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance126.ForeColor = System.Drawing.Color.Black
        Appearance126.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance126.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.lstPartList.DisplayLayout.Override.HeaderAppearance = Appearance126
        Me.lstPartList.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.lstPartList.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance127.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lstPartList.DisplayLayout.Override.RowAppearance = Appearance127
        Appearance128.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance128.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Appearance128.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.lstPartList.DisplayLayout.Override.RowSelectorAppearance = Appearance128
        Me.lstPartList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.lstPartList.DisplayLayout.Override.RowSelectorWidth = 12
        Me.lstPartList.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance129.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance129.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(254, Byte), Integer))
        Appearance129.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance129.ForeColor = System.Drawing.Color.Black
        Me.lstPartList.DisplayLayout.Override.SelectedRowAppearance = Appearance129
        Appearance130.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lstPartList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance130
        Me.lstPartList.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lstPartList.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.lstPartList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.lstPartList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.lstPartList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPartList.Location = New System.Drawing.Point(16, 64)
        Me.lstPartList.Name = "lstPartList"
        Me.lstPartList.Size = New System.Drawing.Size(632, 411)
        Me.lstPartList.TabIndex = 11
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(568, 32)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(88, 23)
        Me.cmdAdd.TabIndex = 10
        Me.cmdAdd.Text = "Add"
        '
        'UltraLabel20
        '
        Me.UltraLabel20.Location = New System.Drawing.Point(480, 8)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(80, 23)
        Me.UltraLabel20.TabIndex = 9
        Me.UltraLabel20.Text = "Ttl Price"
        '
        'UltraLabel19
        '
        Me.UltraLabel19.Location = New System.Drawing.Point(392, 8)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(80, 23)
        Me.UltraLabel19.TabIndex = 8
        Me.UltraLabel19.Text = "Avg Price"
        '
        'txtTtlPrice
        '
        Me.txtTtlPrice.AutoSize = True
        Me.txtTtlPrice.Location = New System.Drawing.Point(480, 32)
        Me.txtTtlPrice.Name = "txtTtlPrice"
        Me.txtTtlPrice.ReadOnly = True
        Me.txtTtlPrice.Size = New System.Drawing.Size(80, 21)
        Me.txtTtlPrice.TabIndex = 7
        '
        'txtAvgPrice
        '
        Me.txtAvgPrice.AutoSize = True
        Me.txtAvgPrice.Location = New System.Drawing.Point(392, 32)
        Me.txtAvgPrice.Name = "txtAvgPrice"
        Me.txtAvgPrice.ReadOnly = True
        Me.txtAvgPrice.Size = New System.Drawing.Size(80, 21)
        Me.txtAvgPrice.TabIndex = 6
        '
        'UltraLabel18
        '
        Me.UltraLabel18.Location = New System.Drawing.Point(328, 8)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(56, 16)
        Me.UltraLabel18.TabIndex = 5
        Me.UltraLabel18.Text = "Qty"
        '
        'txtPartQty
        '
        Me.txtPartQty.AutoSize = True
        Me.txtPartQty.Location = New System.Drawing.Point(328, 32)
        Me.txtPartQty.Name = "txtPartQty"
        Me.txtPartQty.Size = New System.Drawing.Size(56, 21)
        Me.txtPartQty.TabIndex = 4
        '
        'UltraLabel17
        '
        Me.UltraLabel17.Location = New System.Drawing.Point(168, 8)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel17.TabIndex = 3
        Me.UltraLabel17.Text = "Part Description"
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Location = New System.Drawing.Point(16, 8)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(128, 24)
        Me.UltraLabel14.TabIndex = 2
        Me.UltraLabel14.Text = "Part No"
        '
        'cboPartDescription
        '
        Me.cboPartDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance131.BackColor = System.Drawing.SystemColors.Window
        Appearance131.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboPartDescription.DisplayLayout.Appearance = Appearance131
        Me.cboPartDescription.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboPartDescription.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance132.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance132.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance132.BorderColor = System.Drawing.SystemColors.Window
        Me.cboPartDescription.DisplayLayout.GroupByBox.Appearance = Appearance132
        Appearance133.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboPartDescription.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance133
        Me.cboPartDescription.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance134.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance134.BackColor2 = System.Drawing.SystemColors.Control
        Appearance134.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance134.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboPartDescription.DisplayLayout.GroupByBox.PromptAppearance = Appearance134
        Me.cboPartDescription.DisplayLayout.MaxColScrollRegions = 1
        Me.cboPartDescription.DisplayLayout.MaxRowScrollRegions = 1
        Appearance135.BackColor = System.Drawing.SystemColors.Window
        Appearance135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboPartDescription.DisplayLayout.Override.ActiveCellAppearance = Appearance135
        Appearance136.BackColor = System.Drawing.SystemColors.Highlight
        Appearance136.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboPartDescription.DisplayLayout.Override.ActiveRowAppearance = Appearance136
        Me.cboPartDescription.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboPartDescription.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance137.BackColor = System.Drawing.SystemColors.Window
        Me.cboPartDescription.DisplayLayout.Override.CardAreaAppearance = Appearance137
        Appearance138.BorderColor = System.Drawing.Color.Silver
        Appearance138.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboPartDescription.DisplayLayout.Override.CellAppearance = Appearance138
        Me.cboPartDescription.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboPartDescription.DisplayLayout.Override.CellPadding = 0
        Appearance139.BackColor = System.Drawing.SystemColors.Control
        Appearance139.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance139.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance139.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance139.BorderColor = System.Drawing.SystemColors.Window
        Me.cboPartDescription.DisplayLayout.Override.GroupByRowAppearance = Appearance139
        Appearance140.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboPartDescription.DisplayLayout.Override.HeaderAppearance = Appearance140
        Me.cboPartDescription.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboPartDescription.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance141.BackColor = System.Drawing.SystemColors.Window
        Appearance141.BorderColor = System.Drawing.Color.Silver
        Me.cboPartDescription.DisplayLayout.Override.RowAppearance = Appearance141
        Me.cboPartDescription.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance142.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboPartDescription.DisplayLayout.Override.TemplateAddRowAppearance = Appearance142
        Me.cboPartDescription.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboPartDescription.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboPartDescription.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboPartDescription.DisplayMember = ""
        Me.cboPartDescription.LimitToList = True
        Me.cboPartDescription.Location = New System.Drawing.Point(168, 32)
        Me.cboPartDescription.Name = "cboPartDescription"
        Me.cboPartDescription.Size = New System.Drawing.Size(144, 21)
        Me.cboPartDescription.TabIndex = 1
        Me.cboPartDescription.ValueMember = ""
        '
        'cboPartNo
        '
        Me.cboPartNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance143.BackColor = System.Drawing.SystemColors.Window
        Appearance143.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboPartNo.DisplayLayout.Appearance = Appearance143
        Me.cboPartNo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboPartNo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance144.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance144.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance144.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance144.BorderColor = System.Drawing.SystemColors.Window
        Me.cboPartNo.DisplayLayout.GroupByBox.Appearance = Appearance144
        Appearance145.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboPartNo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance145
        Me.cboPartNo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance146.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance146.BackColor2 = System.Drawing.SystemColors.Control
        Appearance146.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance146.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboPartNo.DisplayLayout.GroupByBox.PromptAppearance = Appearance146
        Me.cboPartNo.DisplayLayout.MaxColScrollRegions = 1
        Me.cboPartNo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance147.BackColor = System.Drawing.SystemColors.Window
        Appearance147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboPartNo.DisplayLayout.Override.ActiveCellAppearance = Appearance147
        Appearance148.BackColor = System.Drawing.SystemColors.Highlight
        Appearance148.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboPartNo.DisplayLayout.Override.ActiveRowAppearance = Appearance148
        Me.cboPartNo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboPartNo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance149.BackColor = System.Drawing.SystemColors.Window
        Me.cboPartNo.DisplayLayout.Override.CardAreaAppearance = Appearance149
        Appearance150.BorderColor = System.Drawing.Color.Silver
        Appearance150.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboPartNo.DisplayLayout.Override.CellAppearance = Appearance150
        Me.cboPartNo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboPartNo.DisplayLayout.Override.CellPadding = 0
        Appearance151.BackColor = System.Drawing.SystemColors.Control
        Appearance151.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance151.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance151.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance151.BorderColor = System.Drawing.SystemColors.Window
        Me.cboPartNo.DisplayLayout.Override.GroupByRowAppearance = Appearance151
        Appearance152.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboPartNo.DisplayLayout.Override.HeaderAppearance = Appearance152
        Me.cboPartNo.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboPartNo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance153.BackColor = System.Drawing.SystemColors.Window
        Appearance153.BorderColor = System.Drawing.Color.Silver
        Me.cboPartNo.DisplayLayout.Override.RowAppearance = Appearance153
        Me.cboPartNo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance154.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboPartNo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance154
        Me.cboPartNo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboPartNo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboPartNo.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboPartNo.DisplayMember = ""
        Me.cboPartNo.LimitToList = True
        Me.cboPartNo.Location = New System.Drawing.Point(16, 32)
        Me.cboPartNo.Name = "cboPartNo"
        Me.cboPartNo.Size = New System.Drawing.Size(144, 21)
        Me.cboPartNo.TabIndex = 0
        Me.cboPartNo.ValueMember = ""
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.cmdDeleteDi)
        Me.UltraTabPageControl3.Controls.Add(Me.lstDirectList)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdDIAdd)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel25)
        Me.UltraTabPageControl3.Controls.Add(Me.txtDITtlPrice)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel24)
        Me.UltraTabPageControl3.Controls.Add(Me.txtDiUnitPrice)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel23)
        Me.UltraTabPageControl3.Controls.Add(Me.txtDiQty)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel22)
        Me.UltraTabPageControl3.Controls.Add(Me.txtDiPoNo)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl3.Controls.Add(Me.cboDirectIssue)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(668, 507)
        '
        'cmdDeleteDi
        '
        Me.cmdDeleteDi.Location = New System.Drawing.Point(16, 481)
        Me.cmdDeleteDi.Name = "cmdDeleteDi"
        Me.cmdDeleteDi.Size = New System.Drawing.Size(96, 23)
        Me.cmdDeleteDi.TabIndex = 13
        Me.cmdDeleteDi.Text = "&Delete"
        '
        'lstDirectList
        '
        Appearance155.BackColor = System.Drawing.Color.White
        Appearance155.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance155.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.lstDirectList.DisplayLayout.Appearance = Appearance155
        Me.lstDirectList.DisplayLayout.InterBandSpacing = 10
        Me.lstDirectList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.lstDirectList.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.lstDirectList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstDirectList.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstDirectList.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.lstDirectList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance156.BackColor = System.Drawing.Color.Transparent
        Me.lstDirectList.DisplayLayout.Override.CardAreaAppearance = Appearance156
        Appearance157.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance157.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Appearance157.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance157.ForeColor = System.Drawing.Color.White
        Appearance157.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance157.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.lstDirectList.DisplayLayout.Override.HeaderAppearance = Appearance157
        Me.lstDirectList.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance158.BorderColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lstDirectList.DisplayLayout.Override.RowAppearance = Appearance158
        Appearance159.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance159.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Appearance159.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.lstDirectList.DisplayLayout.Override.RowSelectorAppearance = Appearance159
        Me.lstDirectList.DisplayLayout.Override.RowSelectorWidth = 12
        Me.lstDirectList.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance160.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance160.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(254, Byte), Integer))
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance160.ForeColor = System.Drawing.Color.Black
        Me.lstDirectList.DisplayLayout.Override.SelectedRowAppearance = Appearance160
        Me.lstDirectList.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lstDirectList.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.lstDirectList.Location = New System.Drawing.Point(16, 80)
        Me.lstDirectList.Name = "lstDirectList"
        Me.lstDirectList.Size = New System.Drawing.Size(640, 395)
        Me.lstDirectList.TabIndex = 11
        '
        'cmdDIAdd
        '
        Me.cmdDIAdd.Location = New System.Drawing.Point(552, 48)
        Me.cmdDIAdd.Name = "cmdDIAdd"
        Me.cmdDIAdd.Size = New System.Drawing.Size(88, 23)
        Me.cmdDIAdd.TabIndex = 10
        Me.cmdDIAdd.Text = "Add"
        '
        'UltraLabel25
        '
        Me.UltraLabel25.Location = New System.Drawing.Point(472, 16)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel25.TabIndex = 9
        Me.UltraLabel25.Text = "Ttl Price"
        '
        'txtDITtlPrice
        '
        Me.txtDITtlPrice.AutoSize = True
        Me.txtDITtlPrice.Location = New System.Drawing.Point(472, 48)
        Me.txtDITtlPrice.Name = "txtDITtlPrice"
        Me.txtDITtlPrice.ReadOnly = True
        Me.txtDITtlPrice.Size = New System.Drawing.Size(64, 21)
        Me.txtDITtlPrice.TabIndex = 8
        '
        'UltraLabel24
        '
        Me.UltraLabel24.Location = New System.Drawing.Point(400, 16)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel24.TabIndex = 7
        Me.UltraLabel24.Text = "Unit Price"
        '
        'txtDiUnitPrice
        '
        Me.txtDiUnitPrice.AutoSize = True
        Me.txtDiUnitPrice.Location = New System.Drawing.Point(400, 48)
        Me.txtDiUnitPrice.Name = "txtDiUnitPrice"
        Me.txtDiUnitPrice.Size = New System.Drawing.Size(64, 21)
        Me.txtDiUnitPrice.TabIndex = 6
        '
        'UltraLabel23
        '
        Me.UltraLabel23.Location = New System.Drawing.Point(328, 16)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel23.TabIndex = 5
        Me.UltraLabel23.Text = "Quantity"
        '
        'txtDiQty
        '
        Me.txtDiQty.AutoSize = True
        Me.txtDiQty.Location = New System.Drawing.Point(328, 48)
        Me.txtDiQty.Name = "txtDiQty"
        Me.txtDiQty.Size = New System.Drawing.Size(64, 21)
        Me.txtDiQty.TabIndex = 4
        '
        'UltraLabel22
        '
        Me.UltraLabel22.Location = New System.Drawing.Point(216, 16)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(104, 23)
        Me.UltraLabel22.TabIndex = 3
        Me.UltraLabel22.Text = "Po No"
        '
        'txtDiPoNo
        '
        Me.txtDiPoNo.AutoSize = True
        Me.txtDiPoNo.Location = New System.Drawing.Point(216, 48)
        Me.txtDiPoNo.Name = "txtDiPoNo"
        Me.txtDiPoNo.Size = New System.Drawing.Size(104, 21)
        Me.txtDiPoNo.TabIndex = 2
        '
        'UltraLabel21
        '
        Me.UltraLabel21.Location = New System.Drawing.Point(24, 16)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(184, 23)
        Me.UltraLabel21.TabIndex = 1
        Me.UltraLabel21.Text = "Service / Part Description"
        '
        'cboDirectIssue
        '
        Me.cboDirectIssue.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance161.BackColor = System.Drawing.SystemColors.Window
        Appearance161.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboDirectIssue.DisplayLayout.Appearance = Appearance161
        Me.cboDirectIssue.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboDirectIssue.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance162.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance162.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance162.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance162.BorderColor = System.Drawing.SystemColors.Window
        Me.cboDirectIssue.DisplayLayout.GroupByBox.Appearance = Appearance162
        Appearance163.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDirectIssue.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance163
        Me.cboDirectIssue.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance164.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance164.BackColor2 = System.Drawing.SystemColors.Control
        Appearance164.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance164.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDirectIssue.DisplayLayout.GroupByBox.PromptAppearance = Appearance164
        Me.cboDirectIssue.DisplayLayout.MaxColScrollRegions = 1
        Me.cboDirectIssue.DisplayLayout.MaxRowScrollRegions = 1
        Appearance165.BackColor = System.Drawing.SystemColors.Window
        Appearance165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboDirectIssue.DisplayLayout.Override.ActiveCellAppearance = Appearance165
        Appearance166.BackColor = System.Drawing.SystemColors.Highlight
        Appearance166.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboDirectIssue.DisplayLayout.Override.ActiveRowAppearance = Appearance166
        Me.cboDirectIssue.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboDirectIssue.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance167.BackColor = System.Drawing.SystemColors.Window
        Me.cboDirectIssue.DisplayLayout.Override.CardAreaAppearance = Appearance167
        Appearance168.BorderColor = System.Drawing.Color.Silver
        Appearance168.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboDirectIssue.DisplayLayout.Override.CellAppearance = Appearance168
        Me.cboDirectIssue.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboDirectIssue.DisplayLayout.Override.CellPadding = 0
        Appearance169.BackColor = System.Drawing.SystemColors.Control
        Appearance169.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance169.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance169.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance169.BorderColor = System.Drawing.SystemColors.Window
        Me.cboDirectIssue.DisplayLayout.Override.GroupByRowAppearance = Appearance169
        Appearance170.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboDirectIssue.DisplayLayout.Override.HeaderAppearance = Appearance170
        Me.cboDirectIssue.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboDirectIssue.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance171.BackColor = System.Drawing.SystemColors.Window
        Appearance171.BorderColor = System.Drawing.Color.Silver
        Me.cboDirectIssue.DisplayLayout.Override.RowAppearance = Appearance171
        Me.cboDirectIssue.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance172.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboDirectIssue.DisplayLayout.Override.TemplateAddRowAppearance = Appearance172
        Me.cboDirectIssue.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboDirectIssue.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboDirectIssue.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboDirectIssue.DisplayMember = ""
        Me.cboDirectIssue.Location = New System.Drawing.Point(24, 48)
        Me.cboDirectIssue.Name = "cboDirectIssue"
        Me.cboDirectIssue.Size = New System.Drawing.Size(184, 21)
        Me.cboDirectIssue.TabIndex = 0
        Me.cboDirectIssue.ValueMember = ""
        '
        'WorkLogFrame
        '
        Me.WorkLogFrame.Controls.Add(Me.tbWorkLog)
        Me.WorkLogFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkLogFrame.Location = New System.Drawing.Point(0, 0)
        Me.WorkLogFrame.Name = "WorkLogFrame"
        Me.WorkLogFrame.Size = New System.Drawing.Size(680, 595)
        Me.WorkLogFrame.SupportThemes = False
        Me.WorkLogFrame.TabIndex = 3
        Me.WorkLogFrame.Text = "Work Log Entry"
        '
        'tbWorkLog
        '
        Me.tbWorkLog.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tbWorkLog.Controls.Add(Me.UltraTabPageControl1)
        Me.tbWorkLog.Controls.Add(Me.UltraTabPageControl2)
        Me.tbWorkLog.Controls.Add(Me.UltraTabPageControl3)
        Me.tbWorkLog.Location = New System.Drawing.Point(8, 16)
        Me.tbWorkLog.Name = "tbWorkLog"
        Me.tbWorkLog.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tbWorkLog.Size = New System.Drawing.Size(672, 533)
        Me.tbWorkLog.TabIndex = 42
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Work Log Entry"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Materials"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Direct Issue"
        Me.tbWorkLog.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(668, 507)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.btnCancel)
        Me.UltraGroupBox2.Controls.Add(Me.btnSave)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 555)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(680, 40)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(601, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(522, 9)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'frmNewWorkLogEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(680, 595)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Controls.Add(Me.WorkLogFrame)
        Me.Name = "frmNewWorkLogEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New WorkLog Entry"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.txtProbDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_DateStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWorkTrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWorkType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Shift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Location, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Comments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_DownTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_FailureCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Done, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Assets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Hours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_WorkorderNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLaborId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFailureCodeDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_DateEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssetNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.lstPartList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTtlPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvgPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPartDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPartNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.lstDirectList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDITtlPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiPoNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDirectIssue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WorkLogFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WorkLogFrame.ResumeLayout(False)
        CType(Me.tbWorkLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbWorkLog.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
