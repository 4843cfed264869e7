<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDBPath
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserPassPath As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnPassDir As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddDBPath))
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblUserPassPath = New Infragistics.Win.Misc.UltraLabel
        Me.btnPassDir = New Infragistics.Win.Misc.UltraButton
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 88)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(88, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Database Path : "
        '
        'lblUserPassPath
        '
        Me.lblUserPassPath.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblUserPassPath.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblUserPassPath.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserPassPath.Location = New System.Drawing.Point(112, 88)
        Me.lblUserPassPath.Name = "lblUserPassPath"
        Me.lblUserPassPath.Size = New System.Drawing.Size(376, 23)
        Me.lblUserPassPath.TabIndex = 1
        '
        'btnPassDir
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btnPassDir.Appearance = Appearance1
        Me.btnPassDir.HotTracking = True
        Me.btnPassDir.Location = New System.Drawing.Point(496, 83)
        Me.btnPassDir.Name = "btnPassDir"
        Me.btnPassDir.Size = New System.Drawing.Size(32, 32)
        Me.btnPassDir.TabIndex = 2
        Me.btnPassDir.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.HotTracking = True
        Me.btnSave.Location = New System.Drawing.Point(195, 128)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.HotTracking = True
        Me.btnCancel.Location = New System.Drawing.Point(275, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'UltraPictureBox1
        '
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(90, 16)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(56, 50)
        Me.UltraPictureBox1.TabIndex = 8
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(154, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(300, 23)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.Text = "Enter Work Log Database Path"
        '
        'frmAddDBPath
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 174)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraPictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPassDir)
        Me.Controls.Add(Me.lblUserPassPath)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddDBPath"
        Me.Text = "Add Database Path (Admin)"
        Me.ResumeLayout(False)

    End Sub

End Class
