' Declares the state of a Windows form that uses Infragistics controls. It holds public fields
' that callers assign after construction, two private DataSets, and WithEvents references to the
' form's labels, combos, editors, grids, buttons and tab pages. The constructor only runs
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base Form.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declared without New, so it stays Nothing until a caller assigns it. Dispose below never
    ''' touches it, so closing or opening this connection is left to whoever supplies it.
    ''' </summary>
    Public WorkLogDB As System.Data.OleDb.OleDbConnection
    Public shiftTime As Date 'This is set from the parent form before loading
    Public isPreventive As Boolean 'This is set from clsPreventInsp.vb
    Public isClosed As Boolean 'This is set form the parent form before loading
    ''' <summary>
    ''' Public and never assigned in the class itself, so it reads Nothing until a caller sets it.
    ''' </summary>
    Public myWorkLogList As frmWorkLogEntry 'Class Element to have access to the main form
    ''' <summary>
    ''' A Boolean field left unassigned reads False, so a caller that skips setting it gets the
    ''' False case.
    ''' </summary>
    Public isNewWO As Boolean 'This is set by clicking either New WO button or New Work Log
    ''' <summary>
    ''' An unassigned String field is Nothing rather than an empty string.
    ''' </summary>
    Public PmNo As String 'This is set by clsProjectPreventive.vb for GenerateWO
    ''' <summary>
    ''' An unassigned Short reads 0.
    ''' </summary>
    Public PMType As Short 'This is set by clsProjectPreventive.vb

    ''' <summary>
    ''' Created together with the form instance and empty at first. Being Private, only this class
    ''' can fill it, although its name suggests a table.
    ''' </summary>
    Private dtPartList As New System.Data.DataSet
    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in this class attach to the control's events. Code
    ''' elsewhere in the same assembly can also reach the control.
    ''' </summary>
    Friend WithEvents UltraLabel26 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtProbDesc As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' Like dtPartList, this is a fresh empty DataSet for each form instance and is visible only
    ''' inside the class.
    ''' </summary>
    Private dtDirectIssue As New System.Data.DataSet

    ''' <summary>
    ''' InitializeComponent has to run here, before anything touches a control field. Until it runs,
    ''' every WithEvents control reference is Nothing. None of the public fields are set here, so
    ''' they keep their defaults until a caller assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization.
        If disposing Then
            ' The check guards against a container the designer never created, so
            ' components.Dispose is not called on Nothing.
            If Not components Is Nothing Then
                ' Disposing the container releases every component registered in it during
                ' InitializeComponent.
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the Form can release its own
        ' resources in both paths.
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These control references are filled in by InitializeComponent. Because of WithEvents, a
    ''' field that is later reassigned moves its Handles bindings to the new object.
    ''' </summary>
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Employee As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents m_WorkorderNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Status As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Assets As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Done As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_FailureCode As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_DownTime As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Comments As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Hours As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnWOSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAssetSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents m_Location As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_Shift As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents m_ID As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtAssetNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboWorkTrade As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cboWorkType As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmdNewWo As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Both date range endpoints use UltraDateTimeEditor, while the start and end times further
    ''' down use masked text editors.
    ''' </summary>
    Friend WithEvents m_DateStart As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents m_DateEnd As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtLocationDesc As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtEmployeeName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents WorkLogFrame As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cmdCalculateManHours As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtFailureCodeDesc As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLaborId As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' This tab control owns UltraTabPageControl1, 2 and 3. Controls placed on the shared controls
    ''' page appear on every tab instead of a single one.
    ''' </summary>
    Friend WithEvents tbWorkLog As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboPartNo As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cboPartDescription As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPartQty As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAvgPrice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtTtlPrice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel20 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdAdd As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' An UltraGrid for the part list, separate from the direct-issue grid declared below.
    ''' </summary>
    Friend WithEvents lstPartList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDirectIssue As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel24 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel25 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDITtlPrice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmdDIAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtDiUnitPrice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiQty As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiPoNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    ''' <summary>
    ''' A second grid, paired with cmdDeleteDi just as lstPartList is paired with cmdDelete.
    ''' </summary>
    Friend WithEvents lstDirectList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDeleteDi As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' UltraMaskedEdit constrains typed input to its input mask.
    ''' </summary>
    Friend WithEvents txtStartTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtEndTime As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit

End Class
