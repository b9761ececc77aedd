<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabCounters
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents LabCounterLbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents LabCounterPlus As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents LabCounterMinus As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents LabCounterReset As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents LabCounterRecAll As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents LabCounterLBRec As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents LabCounterShrtCt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LabCounters))
Me._Plus_0 = New System.Windows.Forms.Button
Me._minus_0 = New System.Windows.Forms.Button
Me._plus_1 = New System.Windows.Forms.Button
Me._minus_1 = New System.Windows.Forms.Button
Me._minus_2 = New System.Windows.Forms.Button
Me.LabCounterLbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me._CCount_0 = New System.Windows.Forms.Label
Me._CCount_1 = New System.Windows.Forms.Label
Me._CCount_2 = New System.Windows.Forms.Label
Me._CCount_3 = New System.Windows.Forms.Label
Me._CCount_4 = New System.Windows.Forms.Label
Me.LabCounterPlus = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
Me._plus_2 = New System.Windows.Forms.Button
Me._plus_3 = New System.Windows.Forms.Button
Me._plus_4 = New System.Windows.Forms.Button
Me.LabCounterMinus = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
Me._minus_3 = New System.Windows.Forms.Button
Me._minus_4 = New System.Windows.Forms.Button
Me.LabCounterReset = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
Me._reset_0 = New System.Windows.Forms.Button
Me._reset_1 = New System.Windows.Forms.Button
Me._reset_2 = New System.Windows.Forms.Button
Me._reset_3 = New System.Windows.Forms.Button
Me._reset_4 = New System.Windows.Forms.Button
Me.LabCounterRecAll = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
Me._keeptrack_0 = New System.Windows.Forms.CheckBox
Me._keeptrack_1 = New System.Windows.Forms.CheckBox
Me._keeptrack_2 = New System.Windows.Forms.CheckBox
Me._keeptrack_3 = New System.Windows.Forms.CheckBox
Me._keeptrack_4 = New System.Windows.Forms.CheckBox
Me.LabCounterLBRec = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
Me._copyLB_0 = New System.Windows.Forms.Button
Me._copyLB_1 = New System.Windows.Forms.Button
Me._copyLB_2 = New System.Windows.Forms.Button
Me._copyLB_3 = New System.Windows.Forms.Button
Me._copyLB_4 = New System.Windows.Forms.Button
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me._shtct_0 = New System.Windows.Forms.TextBox
Me.GroupBox2 = New System.Windows.Forms.GroupBox
Me._shtct_1 = New System.Windows.Forms.TextBox
Me.GroupBox3 = New System.Windows.Forms.GroupBox
Me._shtct_2 = New System.Windows.Forms.TextBox
Me.CounterMenuStrip = New System.Windows.Forms.MenuStrip
Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
Me.ResetCounter1HstoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
Me.ResetCounter2HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
Me.ResetCounter3HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
Me.LabCounterShrtCt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
Me._shtct_3 = New System.Windows.Forms.TextBox
Me._shtct_4 = New System.Windows.Forms.TextBox
Me.GroupBox4 = New System.Windows.Forms.GroupBox
Me.GroupBox5 = New System.Windows.Forms.GroupBox
Me.ResetCounter4HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
Me.ResetCounter5HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
CType(Me.LabCounterLbl, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.LabCounterPlus, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.LabCounterMinus, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.LabCounterReset, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.LabCounterRecAll, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.LabCounterLBRec, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupBox1.SuspendLayout()
Me.GroupBox2.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.CounterMenuStrip.SuspendLayout()
CType(Me.LabCounterShrtCt, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupBox4.SuspendLayout()
Me.GroupBox5.SuspendLayout()
Me.SuspendLayout()
'
'_Plus_0
'
Me._Plus_0.BackColor = System.Drawing.Color.LightGreen
Me._Plus_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterPlus.SetIndex(Me._Plus_0, CType(0, Short))
Me._Plus_0.Location = New System.Drawing.Point(143, 18)
Me._Plus_0.Name = "_Plus_0"
Me._Plus_0.Size = New System.Drawing.Size(47, 30)
Me._Plus_0.TabIndex = 3
Me._Plus_0.Text = "+"
Me._Plus_0.UseVisualStyleBackColor = False
'
'_minus_0
'
Me._minus_0.BackColor = System.Drawing.Color.Linen
Me._minus_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterMinus.SetIndex(Me._minus_0, CType(0, Short))
Me._minus_0.Location = New System.Drawing.Point(36, 21)
Me._minus_0.Name = "_minus_0"
Me._minus_0.Size = New System.Drawing.Size(27, 23)
Me._minus_0.TabIndex = 4
Me._minus_0.Text = "-"
Me._minus_0.UseVisualStyleBackColor = False
'
'_plus_1
'
Me._plus_1.BackColor = System.Drawing.Color.LightGreen
Me._plus_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterPlus.SetIndex(Me._plus_1, CType(1, Short))
Me._plus_1.Location = New System.Drawing.Point(143, 18)
Me._plus_1.Name = "_plus_1"
Me._plus_1.Size = New System.Drawing.Size(47, 30)
Me._plus_1.TabIndex = 5
Me._plus_1.Text = "+"
Me._plus_1.UseVisualStyleBackColor = False
'
'_minus_1
'
Me._minus_1.BackColor = System.Drawing.Color.Linen
Me._minus_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterMinus.SetIndex(Me._minus_1, CType(1, Short))
Me._minus_1.Location = New System.Drawing.Point(36, 21)
Me._minus_1.Name = "_minus_1"
Me._minus_1.Size = New System.Drawing.Size(27, 23)
Me._minus_1.TabIndex = 6
Me._minus_1.Text = "-"
Me._minus_1.UseVisualStyleBackColor = False
'
'_minus_2
'
Me._minus_2.BackColor = System.Drawing.Color.Linen
Me._minus_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterMinus.SetIndex(Me._minus_2, CType(2, Short))
Me._minus_2.Location = New System.Drawing.Point(36, 21)
Me._minus_2.Name = "_minus_2"
Me._minus_2.Size = New System.Drawing.Size(27, 23)
Me._minus_2.TabIndex = 8
Me._minus_2.Text = "-"
Me._minus_2.UseVisualStyleBackColor = False
'
'_CCount_0
'
Me._CCount_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me._CCount_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me._CCount_0.Cursor = System.Windows.Forms.Cursors.Default
Me._CCount_0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._CCount_0.ForeColor = System.Drawing.Color.Black
Me.LabCounterLbl.SetIndex(Me._CCount_0, CType(0, Short))
Me._CCount_0.Location = New System.Drawing.Point(68, 16)
Me._CCount_0.Name = "_CCount_0"
Me._CCount_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._CCount_0.Size = New System.Drawing.Size(69, 33)
Me._CCount_0.TabIndex = 16
Me._CCount_0.Text = "100"
Me._CCount_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'_CCount_1
'
Me._CCount_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
Me._CCount_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me._CCount_1.Cursor = System.Windows.Forms.Cursors.Default
Me._CCount_1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._CCount_1.ForeColor = System.Drawing.Color.Black
Me.LabCounterLbl.SetIndex(Me._CCount_1, CType(1, Short))
Me._CCount_1.Location = New System.Drawing.Point(68, 16)
Me._CCount_1.Name = "_CCount_1"
Me._CCount_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._CCount_1.Size = New System.Drawing.Size(69, 33)
Me._CCount_1.TabIndex = 17
Me._CCount_1.Text = "100"
Me._CCount_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'_CCount_2
'
Me._CCount_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
Me._CCount_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me._CCount_2.Cursor = System.Windows.Forms.Cursors.Default
Me._CCount_2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._CCount_2.ForeColor = System.Drawing.Color.Black
Me.LabCounterLbl.SetIndex(Me._CCount_2, CType(2, Short))
Me._CCount_2.Location = New System.Drawing.Point(68, 16)
Me._CCount_2.Name = "_CCount_2"
Me._CCount_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._CCount_2.Size = New System.Drawing.Size(69, 33)
Me._CCount_2.TabIndex = 18
Me._CCount_2.Text = "100"
Me._CCount_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'_CCount_3
'
Me._CCount_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
Me._CCount_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me._CCount_3.Cursor = System.Windows.Forms.Cursors.Default
Me._CCount_3.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._CCount_3.ForeColor = System.Drawing.Color.Black
Me.LabCounterLbl.SetIndex(Me._CCount_3, CType(3, Short))
Me._CCount_3.Location = New System.Drawing.Point(68, 16)
Me._CCount_3.Name = "_CCount_3"
Me._CCount_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._CCount_3.Size = New System.Drawing.Size(69, 33)
Me._CCount_3.TabIndex = 18
Me._CCount_3.Text = "100"
Me._CCount_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'_CCount_4
'
Me._CCount_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
Me._CCount_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me._CCount_4.Cursor = System.Windows.Forms.Cursors.Default
Me._CCount_4.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._CCount_4.ForeColor = System.Drawing.Color.Black
Me.LabCounterLbl.SetIndex(Me._CCount_4, CType(4, Short))
Me._CCount_4.Location = New System.Drawing.Point(68, 16)
Me._CCount_4.Name = "_CCount_4"
Me._CCount_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._CCount_4.Size = New System.Drawing.Size(69, 33)
Me._CCount_4.TabIndex = 18
Me._CCount_4.Text = "100"
Me._CCount_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'_plus_2
'
Me._plus_2.BackColor = System.Drawing.Color.LightGreen
Me._plus_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterPlus.SetIndex(Me._plus_2, CType(2, Short))
Me._plus_2.Location = New System.Drawing.Point(143, 17)
Me._plus_2.Name = "_plus_2"
Me._plus_2.Size = New System.Drawing.Size(47, 30)
Me._plus_2.TabIndex = 7
Me._plus_2.Text = "+"
Me._plus_2.UseVisualStyleBackColor = False
'
'_plus_3
'
Me._plus_3.BackColor = System.Drawing.Color.LightGreen
Me._plus_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterPlus.SetIndex(Me._plus_3, CType(3, Short))
Me._plus_3.Location = New System.Drawing.Point(143, 17)
Me._plus_3.Name = "_plus_3"
Me._plus_3.Size = New System.Drawing.Size(47, 30)
Me._plus_3.TabIndex = 7
Me._plus_3.Text = "+"
Me._plus_3.UseVisualStyleBackColor = False
'
'_plus_4
'
Me._plus_4.BackColor = System.Drawing.Color.LightGreen
Me._plus_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterPlus.SetIndex(Me._plus_4, CType(4, Short))
Me._plus_4.Location = New System.Drawing.Point(143, 17)
Me._plus_4.Name = "_plus_4"
Me._plus_4.Size = New System.Drawing.Size(47, 30)
Me._plus_4.TabIndex = 7
Me._plus_4.Text = "+"
Me._plus_4.UseVisualStyleBackColor = False
'
'_minus_3
'
Me._minus_3.BackColor = System.Drawing.Color.Linen
Me._minus_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterMinus.SetIndex(Me._minus_3, CType(3, Short))
Me._minus_3.Location = New System.Drawing.Point(36, 21)
Me._minus_3.Name = "_minus_3"
Me._minus_3.Size = New System.Drawing.Size(27, 23)
Me._minus_3.TabIndex = 8
Me._minus_3.Text = "-"
Me._minus_3.UseVisualStyleBackColor = False
'
'_minus_4
'
Me._minus_4.BackColor = System.Drawing.Color.Linen
Me._minus_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterMinus.SetIndex(Me._minus_4, CType(4, Short))
Me._minus_4.Location = New System.Drawing.Point(36, 21)
Me._minus_4.Name = "_minus_4"
Me._minus_4.Size = New System.Drawing.Size(27, 23)
Me._minus_4.TabIndex = 8
Me._minus_4.Text = "-"
Me._minus_4.UseVisualStyleBackColor = False
'
'_reset_0
'
Me._reset_0.BackColor = System.Drawing.Color.DeepPink
Me._reset_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterReset.SetIndex(Me._reset_0, CType(0, Short))
Me._reset_0.Location = New System.Drawing.Point(3, 21)
Me._reset_0.Name = "_reset_0"
Me._reset_0.Size = New System.Drawing.Size(22, 23)
Me._reset_0.TabIndex = 9
Me._reset_0.Text = "R"
Me._reset_0.UseVisualStyleBackColor = False
'
'_reset_1
'
Me._reset_1.BackColor = System.Drawing.Color.DeepPink
Me._reset_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterReset.SetIndex(Me._reset_1, CType(1, Short))
Me._reset_1.Location = New System.Drawing.Point(3, 21)
Me._reset_1.Name = "_reset_1"
Me._reset_1.Size = New System.Drawing.Size(22, 23)
Me._reset_1.TabIndex = 10
Me._reset_1.Text = "R"
Me._reset_1.UseVisualStyleBackColor = False
'
'_reset_2
'
Me._reset_2.BackColor = System.Drawing.Color.DeepPink
Me._reset_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterReset.SetIndex(Me._reset_2, CType(2, Short))
Me._reset_2.Location = New System.Drawing.Point(3, 21)
Me._reset_2.Name = "_reset_2"
Me._reset_2.Size = New System.Drawing.Size(22, 23)
Me._reset_2.TabIndex = 11
Me._reset_2.Text = "R"
Me._reset_2.UseVisualStyleBackColor = False
'
'_reset_3
'
Me._reset_3.BackColor = System.Drawing.Color.DeepPink
Me._reset_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterReset.SetIndex(Me._reset_3, CType(3, Short))
Me._reset_3.Location = New System.Drawing.Point(3, 21)
Me._reset_3.Name = "_reset_3"
Me._reset_3.Size = New System.Drawing.Size(22, 23)
Me._reset_3.TabIndex = 11
Me._reset_3.Text = "R"
Me._reset_3.UseVisualStyleBackColor = False
'
'_reset_4
'
Me._reset_4.BackColor = System.Drawing.Color.DeepPink
Me._reset_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterReset.SetIndex(Me._reset_4, CType(4, Short))
Me._reset_4.Location = New System.Drawing.Point(3, 21)
Me._reset_4.Name = "_reset_4"
Me._reset_4.Size = New System.Drawing.Size(22, 23)
Me._reset_4.TabIndex = 11
Me._reset_4.Text = "R"
Me._reset_4.UseVisualStyleBackColor = False
'
'_keeptrack_0
'
Me._keeptrack_0.AutoSize = True
Me.LabCounterRecAll.SetIndex(Me._keeptrack_0, CType(0, Short))
Me._keeptrack_0.Location = New System.Drawing.Point(357, 24)
Me._keeptrack_0.Name = "_keeptrack_0"
Me._keeptrack_0.Size = New System.Drawing.Size(91, 19)
Me._keeptrack_0.TabIndex = 12
Me._keeptrack_0.Text = "Full history?"
Me._keeptrack_0.UseVisualStyleBackColor = True
'
'_keeptrack_1
'
Me._keeptrack_1.AutoSize = True
Me.LabCounterRecAll.SetIndex(Me._keeptrack_1, CType(1, Short))
Me._keeptrack_1.Location = New System.Drawing.Point(357, 24)
Me._keeptrack_1.Name = "_keeptrack_1"
Me._keeptrack_1.Size = New System.Drawing.Size(91, 19)
Me._keeptrack_1.TabIndex = 13
Me._keeptrack_1.Text = "Full history?"
Me._keeptrack_1.UseVisualStyleBackColor = True
'
'_keeptrack_2
'
Me._keeptrack_2.AutoSize = True
Me.LabCounterRecAll.SetIndex(Me._keeptrack_2, CType(2, Short))
Me._keeptrack_2.Location = New System.Drawing.Point(357, 24)
Me._keeptrack_2.Name = "_keeptrack_2"
Me._keeptrack_2.Size = New System.Drawing.Size(91, 19)
Me._keeptrack_2.TabIndex = 14
Me._keeptrack_2.Text = "Full history?"
Me._keeptrack_2.UseVisualStyleBackColor = True
'
'_keeptrack_3
'
Me._keeptrack_3.AutoSize = True
Me.LabCounterRecAll.SetIndex(Me._keeptrack_3, CType(3, Short))
Me._keeptrack_3.Location = New System.Drawing.Point(357, 24)
Me._keeptrack_3.Name = "_keeptrack_3"
Me._keeptrack_3.Size = New System.Drawing.Size(91, 19)
Me._keeptrack_3.TabIndex = 14
Me._keeptrack_3.Text = "Full history?"
Me._keeptrack_3.UseVisualStyleBackColor = True
'
'_keeptrack_4
'
Me._keeptrack_4.AutoSize = True
Me.LabCounterRecAll.SetIndex(Me._keeptrack_4, CType(4, Short))
Me._keeptrack_4.Location = New System.Drawing.Point(357, 24)
Me._keeptrack_4.Name = "_keeptrack_4"
Me._keeptrack_4.Size = New System.Drawing.Size(91, 19)
Me._keeptrack_4.TabIndex = 14
Me._keeptrack_4.Text = "Full history?"
Me._keeptrack_4.UseVisualStyleBackColor = True
'
'_copyLB_0
'
Me._copyLB_0.BackColor = System.Drawing.Color.Gainsboro
Me._copyLB_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterLBRec.SetIndex(Me._copyLB_0, CType(0, Short))
Me._copyLB_0.Location = New System.Drawing.Point(270, 11)
Me._copyLB_0.Name = "_copyLB_0"
Me._copyLB_0.Size = New System.Drawing.Size(82, 40)
Me._copyLB_0.TabIndex = 15
Me._copyLB_0.Text = "Record in LabBook"
Me._copyLB_0.UseVisualStyleBackColor = False
'
'_copyLB_1
'
Me._copyLB_1.BackColor = System.Drawing.Color.Gainsboro
Me._copyLB_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterLBRec.SetIndex(Me._copyLB_1, CType(1, Short))
Me._copyLB_1.Location = New System.Drawing.Point(270, 11)
Me._copyLB_1.Name = "_copyLB_1"
Me._copyLB_1.Size = New System.Drawing.Size(82, 40)
Me._copyLB_1.TabIndex = 16
Me._copyLB_1.Text = "Record in LabBook"
Me._copyLB_1.UseVisualStyleBackColor = False
'
'_copyLB_2
'
Me._copyLB_2.BackColor = System.Drawing.Color.Gainsboro
Me._copyLB_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterLBRec.SetIndex(Me._copyLB_2, CType(2, Short))
Me._copyLB_2.Location = New System.Drawing.Point(270, 11)
Me._copyLB_2.Name = "_copyLB_2"
Me._copyLB_2.Size = New System.Drawing.Size(82, 40)
Me._copyLB_2.TabIndex = 17
Me._copyLB_2.Text = "Record in LabBook"
Me._copyLB_2.UseVisualStyleBackColor = False
'
'_copyLB_3
'
Me._copyLB_3.BackColor = System.Drawing.Color.Gainsboro
Me._copyLB_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterLBRec.SetIndex(Me._copyLB_3, CType(3, Short))
Me._copyLB_3.Location = New System.Drawing.Point(270, 11)
Me._copyLB_3.Name = "_copyLB_3"
Me._copyLB_3.Size = New System.Drawing.Size(82, 40)
Me._copyLB_3.TabIndex = 17
Me._copyLB_3.Text = "Record in LabBook"
Me._copyLB_3.UseVisualStyleBackColor = False
'
'_copyLB_4
'
Me._copyLB_4.BackColor = System.Drawing.Color.Gainsboro
Me._copyLB_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterLBRec.SetIndex(Me._copyLB_4, CType(4, Short))
Me._copyLB_4.Location = New System.Drawing.Point(270, 11)
Me._copyLB_4.Name = "_copyLB_4"
Me._copyLB_4.Size = New System.Drawing.Size(82, 40)
Me._copyLB_4.TabIndex = 17
Me._copyLB_4.Text = "Record in LabBook"
Me._copyLB_4.UseVisualStyleBackColor = False
'
'GroupBox1
'
Me.GroupBox1.BackColor = System.Drawing.Color.Gold
Me.GroupBox1.Controls.Add(Me._shtct_0)
Me.GroupBox1.Controls.Add(Me._CCount_0)
Me.GroupBox1.Controls.Add(Me._copyLB_0)
Me.GroupBox1.Controls.Add(Me._reset_0)
Me.GroupBox1.Controls.Add(Me._minus_0)
Me.GroupBox1.Controls.Add(Me._Plus_0)
Me.GroupBox1.Controls.Add(Me._keeptrack_0)
Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox1.Location = New System.Drawing.Point(5, 26)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(451, 56)
Me.GroupBox1.TabIndex = 18
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "Counter 1"
'
'_shtct_0
'
Me._shtct_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterShrtCt.SetIndex(Me._shtct_0, CType(0, Short))
Me._shtct_0.Location = New System.Drawing.Point(197, 22)
Me._shtct_0.MaxLength = 1
Me._shtct_0.Name = "_shtct_0"
Me._shtct_0.Size = New System.Drawing.Size(40, 24)
Me._shtct_0.TabIndex = 17
Me._shtct_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'GroupBox2
'
Me.GroupBox2.BackColor = System.Drawing.Color.Gold
Me.GroupBox2.Controls.Add(Me._shtct_1)
Me.GroupBox2.Controls.Add(Me._CCount_1)
Me.GroupBox2.Controls.Add(Me._copyLB_1)
Me.GroupBox2.Controls.Add(Me._reset_1)
Me.GroupBox2.Controls.Add(Me._minus_1)
Me.GroupBox2.Controls.Add(Me._keeptrack_1)
Me.GroupBox2.Controls.Add(Me._plus_1)
Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox2.Location = New System.Drawing.Point(5, 90)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(451, 56)
Me.GroupBox2.TabIndex = 19
Me.GroupBox2.TabStop = False
Me.GroupBox2.Text = "Counter 2"
'
'_shtct_1
'
Me._shtct_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterShrtCt.SetIndex(Me._shtct_1, CType(1, Short))
Me._shtct_1.Location = New System.Drawing.Point(197, 22)
Me._shtct_1.MaxLength = 1
Me._shtct_1.Name = "_shtct_1"
Me._shtct_1.Size = New System.Drawing.Size(40, 24)
Me._shtct_1.TabIndex = 18
Me._shtct_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'GroupBox3
'
Me.GroupBox3.BackColor = System.Drawing.Color.Gold
Me.GroupBox3.Controls.Add(Me._shtct_2)
Me.GroupBox3.Controls.Add(Me._CCount_2)
Me.GroupBox3.Controls.Add(Me._copyLB_2)
Me.GroupBox3.Controls.Add(Me._keeptrack_2)
Me.GroupBox3.Controls.Add(Me._reset_2)
Me.GroupBox3.Controls.Add(Me._minus_2)
Me.GroupBox3.Controls.Add(Me._plus_2)
Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox3.Location = New System.Drawing.Point(5, 152)
Me.GroupBox3.Name = "GroupBox3"
Me.GroupBox3.Size = New System.Drawing.Size(451, 56)
Me.GroupBox3.TabIndex = 20
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = "Counter 3"
'
'_shtct_2
'
Me._shtct_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterShrtCt.SetIndex(Me._shtct_2, CType(2, Short))
Me._shtct_2.Location = New System.Drawing.Point(197, 20)
Me._shtct_2.MaxLength = 1
Me._shtct_2.Name = "_shtct_2"
Me._shtct_2.Size = New System.Drawing.Size(40, 24)
Me._shtct_2.TabIndex = 19
Me._shtct_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'CounterMenuStrip
'
Me.CounterMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem})
Me.CounterMenuStrip.Location = New System.Drawing.Point(0, 0)
Me.CounterMenuStrip.Name = "CounterMenuStrip"
Me.CounterMenuStrip.Size = New System.Drawing.Size(460, 24)
Me.CounterMenuStrip.TabIndex = 21
Me.CounterMenuStrip.Text = "MenuStrip1"
'
'ToolsToolStripMenuItem
'
Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetCounter1HstoryToolStripMenuItem, Me.ResetCounter2HistoryToolStripMenuItem, Me.ResetCounter3HistoryToolStripMenuItem, Me.ResetCounter4HistoryToolStripMenuItem, Me.ResetCounter5HistoryToolStripMenuItem})
Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
Me.ToolsToolStripMenuItem.Text = "Tools"
'
'ResetCounter1HstoryToolStripMenuItem
'
Me.ResetCounter1HstoryToolStripMenuItem.Name = "ResetCounter1HstoryToolStripMenuItem"
Me.ResetCounter1HstoryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.ResetCounter1HstoryToolStripMenuItem.Text = "Reset Counter 1 History"
'
'ResetCounter2HistoryToolStripMenuItem
'
Me.ResetCounter2HistoryToolStripMenuItem.Name = "ResetCounter2HistoryToolStripMenuItem"
Me.ResetCounter2HistoryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.ResetCounter2HistoryToolStripMenuItem.Text = "Reset Counter 2 History"
'
'ResetCounter3HistoryToolStripMenuItem
'
Me.ResetCounter3HistoryToolStripMenuItem.Name = "ResetCounter3HistoryToolStripMenuItem"
Me.ResetCounter3HistoryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.ResetCounter3HistoryToolStripMenuItem.Text = "Reset Counter 3 History"
'
'_shtct_3
'
Me._shtct_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterShrtCt.SetIndex(Me._shtct_3, CType(3, Short))
Me._shtct_3.Location = New System.Drawing.Point(197, 20)
Me._shtct_3.MaxLength = 1
Me._shtct_3.Name = "_shtct_3"
Me._shtct_3.Size = New System.Drawing.Size(40, 24)
Me._shtct_3.TabIndex = 19
Me._shtct_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'_shtct_4
'
Me._shtct_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LabCounterShrtCt.SetIndex(Me._shtct_4, CType(4, Short))
Me._shtct_4.Location = New System.Drawing.Point(197, 20)
Me._shtct_4.MaxLength = 1
Me._shtct_4.Name = "_shtct_4"
Me._shtct_4.Size = New System.Drawing.Size(40, 24)
Me._shtct_4.TabIndex = 19
Me._shtct_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'GroupBox4
'
Me.GroupBox4.BackColor = System.Drawing.Color.Gold
Me.GroupBox4.Controls.Add(Me._shtct_3)
Me.GroupBox4.Controls.Add(Me._CCount_3)
Me.GroupBox4.Controls.Add(Me._copyLB_3)
Me.GroupBox4.Controls.Add(Me._keeptrack_3)
Me.GroupBox4.Controls.Add(Me._reset_3)
Me.GroupBox4.Controls.Add(Me._minus_3)
Me.GroupBox4.Controls.Add(Me._plus_3)
Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox4.Location = New System.Drawing.Point(5, 214)
Me.GroupBox4.Name = "GroupBox4"
Me.GroupBox4.Size = New System.Drawing.Size(451, 56)
Me.GroupBox4.TabIndex = 22
Me.GroupBox4.TabStop = False
Me.GroupBox4.Text = "Counter 4"
'
'GroupBox5
'
Me.GroupBox5.BackColor = System.Drawing.Color.Gold
Me.GroupBox5.Controls.Add(Me._shtct_4)
Me.GroupBox5.Controls.Add(Me._CCount_4)
Me.GroupBox5.Controls.Add(Me._copyLB_4)
Me.GroupBox5.Controls.Add(Me._keeptrack_4)
Me.GroupBox5.Controls.Add(Me._reset_4)
Me.GroupBox5.Controls.Add(Me._minus_4)
Me.GroupBox5.Controls.Add(Me._plus_4)
Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.GroupBox5.Location = New System.Drawing.Point(5, 276)
Me.GroupBox5.Name = "GroupBox5"
Me.GroupBox5.Size = New System.Drawing.Size(451, 56)
Me.GroupBox5.TabIndex = 23
Me.GroupBox5.TabStop = False
Me.GroupBox5.Text = "Counter 5"
'
'ResetCounter4HistoryToolStripMenuItem
'
Me.ResetCounter4HistoryToolStripMenuItem.Name = "ResetCounter4HistoryToolStripMenuItem"
Me.ResetCounter4HistoryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.ResetCounter4HistoryToolStripMenuItem.Text = "Reset Counter 4 History"
'
'ResetCounter5HistoryToolStripMenuItem
'
Me.ResetCounter5HistoryToolStripMenuItem.Name = "ResetCounter5HistoryToolStripMenuItem"
Me.ResetCounter5HistoryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
Me.ResetCounter5HistoryToolStripMenuItem.Text = "Reset Counter 5 History"
'
'LabCounters
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.LightYellow
Me.ClientSize = New System.Drawing.Size(460, 339)
Me.Controls.Add(Me.GroupBox5)
Me.Controls.Add(Me.GroupBox4)
Me.Controls.Add(Me.GroupBox3)
Me.Controls.Add(Me.GroupBox2)
Me.Controls.Add(Me.GroupBox1)
Me.Controls.Add(Me.CounterMenuStrip)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.MainMenuStrip = Me.CounterMenuStrip
Me.MaximizeBox = False
Me.Name = "LabCounters"
Me.Text = "Lab Counters"
CType(Me.LabCounterLbl, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.LabCounterPlus, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.LabCounterMinus, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.LabCounterReset, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.LabCounterRecAll, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.LabCounterLBRec, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupBox1.ResumeLayout(False)
Me.GroupBox1.PerformLayout()
Me.GroupBox2.ResumeLayout(False)
Me.GroupBox2.PerformLayout()
Me.GroupBox3.ResumeLayout(False)
Me.GroupBox3.PerformLayout()
Me.CounterMenuStrip.ResumeLayout(False)
Me.CounterMenuStrip.PerformLayout()
CType(Me.LabCounterShrtCt, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupBox4.ResumeLayout(False)
Me.GroupBox4.PerformLayout()
Me.GroupBox5.ResumeLayout(False)
Me.GroupBox5.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents _Plus_0 As System.Windows.Forms.Button
	Friend WithEvents _minus_0 As System.Windows.Forms.Button
	Friend WithEvents _plus_1 As System.Windows.Forms.Button
	Friend WithEvents _minus_1 As System.Windows.Forms.Button
	Friend WithEvents _minus_2 As System.Windows.Forms.Button
	Friend WithEvents _reset_0 As System.Windows.Forms.Button
	Friend WithEvents _reset_1 As System.Windows.Forms.Button
	Friend WithEvents _reset_2 As System.Windows.Forms.Button
	Friend WithEvents _keeptrack_0 As System.Windows.Forms.CheckBox
	Friend WithEvents _keeptrack_1 As System.Windows.Forms.CheckBox
	Friend WithEvents _keeptrack_2 As System.Windows.Forms.CheckBox
	Friend WithEvents _copyLB_0 As System.Windows.Forms.Button
	Friend WithEvents _copyLB_1 As System.Windows.Forms.Button
	Friend WithEvents _copyLB_2 As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents CounterMenuStrip As System.Windows.Forms.MenuStrip
	Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ResetCounter1HstoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ResetCounter2HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ResetCounter3HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents _CCount_0 As System.Windows.Forms.Label
    Public WithEvents _CCount_1 As System.Windows.Forms.Label
    Friend WithEvents _shtct_0 As System.Windows.Forms.TextBox
    Friend WithEvents _shtct_1 As System.Windows.Forms.TextBox
    Friend WithEvents _shtct_2 As System.Windows.Forms.TextBox
    Public WithEvents _CCount_2 As System.Windows.Forms.Label
    Friend WithEvents _plus_2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents _shtct_3 As System.Windows.Forms.TextBox
    Public WithEvents _CCount_3 As System.Windows.Forms.Label
    Friend WithEvents _copyLB_3 As System.Windows.Forms.Button
    Friend WithEvents _keeptrack_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _reset_3 As System.Windows.Forms.Button
    Friend WithEvents _minus_3 As System.Windows.Forms.Button
    Friend WithEvents _plus_3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents _shtct_4 As System.Windows.Forms.TextBox
    Public WithEvents _CCount_4 As System.Windows.Forms.Label
    Friend WithEvents _copyLB_4 As System.Windows.Forms.Button
    Friend WithEvents _keeptrack_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _reset_4 As System.Windows.Forms.Button
    Friend WithEvents _minus_4 As System.Windows.Forms.Button
    Friend WithEvents _plus_4 As System.Windows.Forms.Button
    Friend WithEvents ResetCounter4HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCounter5HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
