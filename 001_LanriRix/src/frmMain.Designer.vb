Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblProjectInfo = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.GroupBoxDesignCode = New System.Windows.Forms.GroupBox()
        Me.RadioACI = New System.Windows.Forms.RadioButton()
        Me.RadioESR = New System.Windows.Forms.RadioButton()
        Me.lblSlabProps = New System.Windows.Forms.Label()
        Me.lblSlabT = New System.Windows.Forms.Label()
        Me.txtSlabT = New System.Windows.Forms.TextBox()
        Me.lblIn1 = New System.Windows.Forms.Label()
        Me.lblIn2 = New System.Windows.Forms.Label()
        Me.txtEffD = New System.Windows.Forms.TextBox()
        Me.lblEffD = New System.Windows.Forms.Label()
        Me.lblpsi1 = New System.Windows.Forms.Label()
        Me.txtMinPT = New System.Windows.Forms.TextBox()
        Me.lblMinPT = New System.Windows.Forms.Label()
        Me.lblpsi2 = New System.Windows.Forms.Label()
        Me.txtConcStrength = New System.Windows.Forms.TextBox()
        Me.lblConcStrength = New System.Windows.Forms.Label()
        Me.lblIn3 = New System.Windows.Forms.Label()
        Me.txtTopCover = New System.Windows.Forms.TextBox()
        Me.lblTopCover = New System.Windows.Forms.Label()
        Me.lblIn4 = New System.Windows.Forms.Label()
        Me.txtBotCover = New System.Windows.Forms.TextBox()
        Me.lblBotCover = New System.Windows.Forms.Label()
        Me.lblShearStudProps = New System.Windows.Forms.Label()
        Me.GroupBoxStudDiameter = New System.Windows.Forms.GroupBox()
        Me.Radio34Stud = New System.Windows.Forms.RadioButton()
        Me.Radio58Stud = New System.Windows.Forms.RadioButton()
        Me.Radio12Stud = New System.Windows.Forms.RadioButton()
        Me.Radio38Stud = New System.Windows.Forms.RadioButton()
        Me.GroupBoxColumn = New System.Windows.Forms.GroupBox()
        Me.RadioRoundCol = New System.Windows.Forms.RadioButton()
        Me.RadioRectCol = New System.Windows.Forms.RadioButton()
        Me.LocationCombo = New System.Windows.Forms.ComboBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblColProps = New System.Windows.Forms.Label()
        Me.PanelRectCol = New System.Windows.Forms.Panel()
        Me.txtMuYRect = New System.Windows.Forms.TextBox()
        Me.txtMuXRect = New System.Windows.Forms.TextBox()
        Me.txtVuRect = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtColXDim = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtColYDim = New System.Windows.Forms.TextBox()
        Me.PictureBoxRectCol = New System.Windows.Forms.PictureBox()
        Me.PanelRoundCol = New System.Windows.Forms.Panel()
        Me.txtMuYCirc = New System.Windows.Forms.TextBox()
        Me.txtMuXCirc = New System.Windows.Forms.TextBox()
        Me.txtVuCirc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtColDia = New System.Windows.Forms.TextBox()
        Me.PictureBoxRoundCol = New System.Windows.Forms.PictureBox()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.PanelResults = New System.Windows.Forms.Panel()
        Me.lblHeadT = New System.Windows.Forms.Label()
        Me.lblRailT = New System.Windows.Forms.Label()
        Me.lblRailW = New System.Windows.Forms.Label()
        Me.lblHeadDia = New System.Windows.Forms.Label()
        Me.lblStudDia = New System.Windows.Forms.Label()
        Me.lblRailLength = New System.Windows.Forms.Label()
        Me.lblSpacingS = New System.Windows.Forms.Label()
        Me.lblSo = New System.Windows.Forms.Label()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.lblStudsPerRail = New System.Windows.Forms.Label()
        Me.lblTotalRails = New System.Windows.Forms.Label()
        Me.PictureBoxRailElevation = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPlanView = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBoxDesignCode.SuspendLayout()
        Me.GroupBoxStudDiameter.SuspendLayout()
        Me.GroupBoxColumn.SuspendLayout()
        Me.PanelRectCol.SuspendLayout()
        CType(Me.PictureBoxRectCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRoundCol.SuspendLayout()
        CType(Me.PictureBoxRoundCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelResults.SuspendLayout()
        CType(Me.PictureBoxRailElevation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPlanView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblTitle1.Location = New System.Drawing.Point(313, 56)
        Me.lblTitle1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(454, 26)
        Me.lblTitle1.TabIndex = 0
        Me.lblTitle1.Text = "LanriRix for Concrete Flat Plates"
        '
        'lblProjectInfo
        '
        Me.lblProjectInfo.AutoSize = True
        Me.lblProjectInfo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.lblProjectInfo.Location = New System.Drawing.Point(22, 108)
        Me.lblProjectInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProjectInfo.Name = "lblProjectInfo"
        Me.lblProjectInfo.Size = New System.Drawing.Size(138, 19)
        Me.lblProjectInfo.TabIndex = 1
        Me.lblProjectInfo.Text = "Project Information"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(34, 131)
        Me.lblProjectName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(81, 19)
        Me.lblProjectName.TabIndex = 2
        Me.lblProjectName.Text = "Description:"
        '
        'txtProjectName
        '
        Me.txtProjectName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProjectName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProjectName.Location = New System.Drawing.Point(128, 129)
        Me.txtProjectName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(363, 26)
        Me.txtProjectName.TabIndex = 3
        '
        'GroupBoxDesignCode
        '
        Me.GroupBoxDesignCode.Controls.Add(Me.RadioACI)
        Me.GroupBoxDesignCode.Controls.Add(Me.RadioESR)
        Me.GroupBoxDesignCode.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDesignCode.Location = New System.Drawing.Point(39, 184)
        Me.GroupBoxDesignCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxDesignCode.Name = "GroupBoxDesignCode"
        Me.GroupBoxDesignCode.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxDesignCode.Size = New System.Drawing.Size(255, 98)
        Me.GroupBoxDesignCode.TabIndex = 4
        Me.GroupBoxDesignCode.TabStop = False
        Me.GroupBoxDesignCode.Text = "Concrete Shear Strength Coefficient"
        '
        'RadioACI
        '
        Me.RadioACI.AutoSize = True
        Me.RadioACI.Location = New System.Drawing.Point(17, 35)
        Me.RadioACI.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioACI.Name = "RadioACI"
        Me.RadioACI.Size = New System.Drawing.Size(138, 23)
        Me.RadioACI.TabIndex = 1
        Me.RadioACI.TabStop = True
        Me.RadioACI.Text = "3.0 (ACI 318-19)"
        Me.RadioACI.UseVisualStyleBackColor = True
        '
        'RadioESR
        '
        Me.RadioESR.AutoSize = True
        Me.RadioESR.Location = New System.Drawing.Point(17, 16)
        Me.RadioESR.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioESR.Name = "RadioESR"
        Me.RadioESR.Size = New System.Drawing.Size(141, 23)
        Me.RadioESR.TabIndex = 0
        Me.RadioESR.TabStop = True
        Me.RadioESR.Text = "1.5 (ESR Reports)"
        Me.RadioESR.UseVisualStyleBackColor = True
        '
        'lblSlabProps
        '
        Me.lblSlabProps.AutoSize = True
        Me.lblSlabProps.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlabProps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.lblSlabProps.Location = New System.Drawing.Point(314, 170)
        Me.lblSlabProps.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSlabProps.Name = "lblSlabProps"
        Me.lblSlabProps.Size = New System.Drawing.Size(111, 19)
        Me.lblSlabProps.TabIndex = 5
        Me.lblSlabProps.Text = "Slab Properties"
        '
        'lblSlabT
        '
        Me.lblSlabT.AutoSize = True
        Me.lblSlabT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlabT.Location = New System.Drawing.Point(319, 201)
        Me.lblSlabT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSlabT.Name = "lblSlabT"
        Me.lblSlabT.Size = New System.Drawing.Size(103, 19)
        Me.lblSlabT.TabIndex = 6
        Me.lblSlabT.Text = "Slab Thickness:"
        '
        'txtSlabT
        '
        Me.txtSlabT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSlabT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlabT.Location = New System.Drawing.Point(446, 198)
        Me.txtSlabT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSlabT.Name = "txtSlabT"
        Me.txtSlabT.Size = New System.Drawing.Size(57, 26)
        Me.txtSlabT.TabIndex = 7
        Me.txtSlabT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIn1
        '
        Me.lblIn1.AutoSize = True
        Me.lblIn1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1.Location = New System.Drawing.Point(507, 202)
        Me.lblIn1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIn1.Name = "lblIn1"
        Me.lblIn1.Size = New System.Drawing.Size(23, 19)
        Me.lblIn1.TabIndex = 8
        Me.lblIn1.Text = "in."
        '
        'lblIn2
        '
        Me.lblIn2.AutoSize = True
        Me.lblIn2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn2.Location = New System.Drawing.Point(507, 242)
        Me.lblIn2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIn2.Name = "lblIn2"
        Me.lblIn2.Size = New System.Drawing.Size(23, 19)
        Me.lblIn2.TabIndex = 11
        Me.lblIn2.Text = "in."
        '
        'txtEffD
        '
        Me.txtEffD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEffD.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEffD.Location = New System.Drawing.Point(446, 240)
        Me.txtEffD.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEffD.Name = "txtEffD"
        Me.txtEffD.Size = New System.Drawing.Size(57, 26)
        Me.txtEffD.TabIndex = 10
        Me.txtEffD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEffD
        '
        Me.lblEffD.AutoSize = True
        Me.lblEffD.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffD.Location = New System.Drawing.Point(320, 242)
        Me.lblEffD.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEffD.Name = "lblEffD"
        Me.lblEffD.Size = New System.Drawing.Size(105, 19)
        Me.lblEffD.TabIndex = 9
        Me.lblEffD.Text = "Effective Depth:"
        '
        'lblpsi1
        '
        Me.lblpsi1.AutoSize = True
        Me.lblpsi1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpsi1.Location = New System.Drawing.Point(507, 284)
        Me.lblpsi1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblpsi1.Name = "lblpsi1"
        Me.lblpsi1.Size = New System.Drawing.Size(26, 19)
        Me.lblpsi1.TabIndex = 14
        Me.lblpsi1.Text = "psi"
        '
        'txtMinPT
        '
        Me.txtMinPT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMinPT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinPT.Location = New System.Drawing.Point(446, 282)
        Me.txtMinPT.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMinPT.Name = "txtMinPT"
        Me.txtMinPT.Size = New System.Drawing.Size(57, 26)
        Me.txtMinPT.TabIndex = 13
        Me.txtMinPT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMinPT
        '
        Me.lblMinPT.AutoSize = True
        Me.lblMinPT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPT.Location = New System.Drawing.Point(319, 287)
        Me.lblMinPT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMinPT.Name = "lblMinPT"
        Me.lblMinPT.Size = New System.Drawing.Size(127, 19)
        Me.lblMinPT.TabIndex = 12
        Me.lblMinPT.Text = "Prestress Min. F/A:"
        '
        'lblpsi2
        '
        Me.lblpsi2.AutoSize = True
        Me.lblpsi2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpsi2.Location = New System.Drawing.Point(507, 328)
        Me.lblpsi2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblpsi2.Name = "lblpsi2"
        Me.lblpsi2.Size = New System.Drawing.Size(26, 19)
        Me.lblpsi2.TabIndex = 17
        Me.lblpsi2.Text = "psi"
        '
        'txtConcStrength
        '
        Me.txtConcStrength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConcStrength.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConcStrength.Location = New System.Drawing.Point(446, 325)
        Me.txtConcStrength.Margin = New System.Windows.Forms.Padding(2)
        Me.txtConcStrength.Name = "txtConcStrength"
        Me.txtConcStrength.Size = New System.Drawing.Size(57, 26)
        Me.txtConcStrength.TabIndex = 16
        Me.txtConcStrength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblConcStrength
        '
        Me.lblConcStrength.AutoSize = True
        Me.lblConcStrength.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConcStrength.Location = New System.Drawing.Point(319, 314)
        Me.lblConcStrength.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConcStrength.Name = "lblConcStrength"
        Me.lblConcStrength.Size = New System.Drawing.Size(101, 19)
        Me.lblConcStrength.TabIndex = 15
        Me.lblConcStrength.Text = "Normal Weight"
        '
        'lblIn3
        '
        Me.lblIn3.AutoSize = True
        Me.lblIn3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn3.Location = New System.Drawing.Point(507, 368)
        Me.lblIn3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIn3.Name = "lblIn3"
        Me.lblIn3.Size = New System.Drawing.Size(23, 19)
        Me.lblIn3.TabIndex = 20
        Me.lblIn3.Text = "in."
        '
        'txtTopCover
        '
        Me.txtTopCover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTopCover.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTopCover.Location = New System.Drawing.Point(446, 366)
        Me.txtTopCover.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTopCover.Name = "txtTopCover"
        Me.txtTopCover.Size = New System.Drawing.Size(57, 26)
        Me.txtTopCover.TabIndex = 19
        Me.txtTopCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTopCover
        '
        Me.lblTopCover.AutoSize = True
        Me.lblTopCover.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopCover.Location = New System.Drawing.Point(319, 368)
        Me.lblTopCover.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTopCover.Name = "lblTopCover"
        Me.lblTopCover.Size = New System.Drawing.Size(78, 19)
        Me.lblTopCover.TabIndex = 18
        Me.lblTopCover.Text = "Top Cover:"
        '
        'lblIn4
        '
        Me.lblIn4.AutoSize = True
        Me.lblIn4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn4.Location = New System.Drawing.Point(507, 407)
        Me.lblIn4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIn4.Name = "lblIn4"
        Me.lblIn4.Size = New System.Drawing.Size(23, 19)
        Me.lblIn4.TabIndex = 23
        Me.lblIn4.Text = "in."
        '
        'txtBotCover
        '
        Me.txtBotCover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBotCover.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBotCover.Location = New System.Drawing.Point(446, 405)
        Me.txtBotCover.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBotCover.Name = "txtBotCover"
        Me.txtBotCover.Size = New System.Drawing.Size(57, 26)
        Me.txtBotCover.TabIndex = 22
        Me.txtBotCover.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblBotCover
        '
        Me.lblBotCover.AutoSize = True
        Me.lblBotCover.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBotCover.Location = New System.Drawing.Point(319, 407)
        Me.lblBotCover.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBotCover.Name = "lblBotCover"
        Me.lblBotCover.Size = New System.Drawing.Size(99, 19)
        Me.lblBotCover.TabIndex = 21
        Me.lblBotCover.Text = "Bottom Cover:"
        '
        'lblShearStudProps
        '
        Me.lblShearStudProps.AutoSize = True
        Me.lblShearStudProps.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShearStudProps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.lblShearStudProps.Location = New System.Drawing.Point(19, 168)
        Me.lblShearStudProps.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShearStudProps.Name = "lblShearStudProps"
        Me.lblShearStudProps.Size = New System.Drawing.Size(155, 19)
        Me.lblShearStudProps.TabIndex = 24
        Me.lblShearStudProps.Text = "Shear Stud Properties"
        '
        'GroupBoxStudDiameter
        '
        Me.GroupBoxStudDiameter.Controls.Add(Me.Radio34Stud)
        Me.GroupBoxStudDiameter.Controls.Add(Me.Radio58Stud)
        Me.GroupBoxStudDiameter.Controls.Add(Me.Radio12Stud)
        Me.GroupBoxStudDiameter.Controls.Add(Me.Radio38Stud)
        Me.GroupBoxStudDiameter.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxStudDiameter.Location = New System.Drawing.Point(34, 310)
        Me.GroupBoxStudDiameter.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxStudDiameter.Name = "GroupBoxStudDiameter"
        Me.GroupBoxStudDiameter.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxStudDiameter.Size = New System.Drawing.Size(237, 98)
        Me.GroupBoxStudDiameter.TabIndex = 25
        Me.GroupBoxStudDiameter.TabStop = False
        Me.GroupBoxStudDiameter.Text = "Stud Diameter"
        '
        'Radio34Stud
        '
        Me.Radio34Stud.AutoSize = True
        Me.Radio34Stud.Location = New System.Drawing.Point(83, 34)
        Me.Radio34Stud.Margin = New System.Windows.Forms.Padding(2)
        Me.Radio34Stud.Name = "Radio34Stud"
        Me.Radio34Stud.Size = New System.Drawing.Size(52, 23)
        Me.Radio34Stud.TabIndex = 3
        Me.Radio34Stud.TabStop = True
        Me.Radio34Stud.Text = "3/4"""
        Me.Radio34Stud.UseVisualStyleBackColor = True
        '
        'Radio58Stud
        '
        Me.Radio58Stud.AutoSize = True
        Me.Radio58Stud.Location = New System.Drawing.Point(83, 16)
        Me.Radio58Stud.Margin = New System.Windows.Forms.Padding(2)
        Me.Radio58Stud.Name = "Radio58Stud"
        Me.Radio58Stud.Size = New System.Drawing.Size(52, 23)
        Me.Radio58Stud.TabIndex = 2
        Me.Radio58Stud.TabStop = True
        Me.Radio58Stud.Text = "5/8"""
        Me.Radio58Stud.UseVisualStyleBackColor = True
        '
        'Radio12Stud
        '
        Me.Radio12Stud.AutoSize = True
        Me.Radio12Stud.Location = New System.Drawing.Point(17, 35)
        Me.Radio12Stud.Margin = New System.Windows.Forms.Padding(2)
        Me.Radio12Stud.Name = "Radio12Stud"
        Me.Radio12Stud.Size = New System.Drawing.Size(52, 23)
        Me.Radio12Stud.TabIndex = 1
        Me.Radio12Stud.TabStop = True
        Me.Radio12Stud.Text = "1/2"""
        Me.Radio12Stud.UseVisualStyleBackColor = True
        '
        'Radio38Stud
        '
        Me.Radio38Stud.AutoSize = True
        Me.Radio38Stud.Location = New System.Drawing.Point(17, 16)
        Me.Radio38Stud.Margin = New System.Windows.Forms.Padding(2)
        Me.Radio38Stud.Name = "Radio38Stud"
        Me.Radio38Stud.Size = New System.Drawing.Size(52, 23)
        Me.Radio38Stud.TabIndex = 0
        Me.Radio38Stud.TabStop = True
        Me.Radio38Stud.Text = "3/8"""
        Me.Radio38Stud.UseVisualStyleBackColor = True
        '
        'GroupBoxColumn
        '
        Me.GroupBoxColumn.Controls.Add(Me.RadioRoundCol)
        Me.GroupBoxColumn.Controls.Add(Me.RadioRectCol)
        Me.GroupBoxColumn.Controls.Add(Me.LocationCombo)
        Me.GroupBoxColumn.Controls.Add(Me.lblLocation)
        Me.GroupBoxColumn.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxColumn.Location = New System.Drawing.Point(34, 418)
        Me.GroupBoxColumn.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxColumn.Name = "GroupBoxColumn"
        Me.GroupBoxColumn.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxColumn.Size = New System.Drawing.Size(200, 92)
        Me.GroupBoxColumn.TabIndex = 27
        Me.GroupBoxColumn.TabStop = False
        Me.GroupBoxColumn.Text = "Column Shape"
        '
        'RadioRoundCol
        '
        Me.RadioRoundCol.AutoSize = True
        Me.RadioRoundCol.Location = New System.Drawing.Point(17, 35)
        Me.RadioRoundCol.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioRoundCol.Name = "RadioRoundCol"
        Me.RadioRoundCol.Size = New System.Drawing.Size(67, 23)
        Me.RadioRoundCol.TabIndex = 1
        Me.RadioRoundCol.TabStop = True
        Me.RadioRoundCol.Text = "Round"
        Me.RadioRoundCol.UseVisualStyleBackColor = True
        '
        'RadioRectCol
        '
        Me.RadioRectCol.AutoSize = True
        Me.RadioRectCol.Location = New System.Drawing.Point(17, 16)
        Me.RadioRectCol.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioRectCol.Name = "RadioRectCol"
        Me.RadioRectCol.Size = New System.Drawing.Size(98, 23)
        Me.RadioRectCol.TabIndex = 0
        Me.RadioRectCol.TabStop = True
        Me.RadioRectCol.Text = "Rectangular"
        Me.RadioRectCol.UseVisualStyleBackColor = True
        '
        'LocationCombo
        '
        Me.LocationCombo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationCombo.FormattingEnabled = True
        Me.LocationCombo.Items.AddRange(New Object() {"Interior", "Edge", "Corner"})
        Me.LocationCombo.Location = New System.Drawing.Point(83, 61)
        Me.LocationCombo.Margin = New System.Windows.Forms.Padding(2)
        Me.LocationCombo.Name = "LocationCombo"
        Me.LocationCombo.Size = New System.Drawing.Size(110, 27)
        Me.LocationCombo.TabIndex = 28
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(11, 64)
        Me.lblLocation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(65, 19)
        Me.lblLocation.TabIndex = 29
        Me.lblLocation.Text = "Location:"
        '
        'lblColProps
        '
        Me.lblColProps.AutoSize = True
        Me.lblColProps.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColProps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.lblColProps.Location = New System.Drawing.Point(19, 289)
        Me.lblColProps.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblColProps.Name = "lblColProps"
        Me.lblColProps.Size = New System.Drawing.Size(133, 19)
        Me.lblColProps.TabIndex = 26
        Me.lblColProps.Text = "Column Properties"
        '
        'PanelRectCol
        '
        Me.PanelRectCol.Controls.Add(Me.txtMuYRect)
        Me.PanelRectCol.Controls.Add(Me.txtMuXRect)
        Me.PanelRectCol.Controls.Add(Me.txtVuRect)
        Me.PanelRectCol.Controls.Add(Me.Label2)
        Me.PanelRectCol.Controls.Add(Me.txtColXDim)
        Me.PanelRectCol.Controls.Add(Me.Label1)
        Me.PanelRectCol.Controls.Add(Me.txtColYDim)
        Me.PanelRectCol.Controls.Add(Me.PictureBoxRectCol)
        Me.PanelRectCol.Location = New System.Drawing.Point(1524, 75)
        Me.PanelRectCol.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelRectCol.Name = "PanelRectCol"
        Me.PanelRectCol.Size = New System.Drawing.Size(477, 468)
        Me.PanelRectCol.TabIndex = 30
        '
        'txtMuYRect
        '
        Me.txtMuYRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMuYRect.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMuYRect.Location = New System.Drawing.Point(176, 32)
        Me.txtMuYRect.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMuYRect.Name = "txtMuYRect"
        Me.txtMuYRect.Size = New System.Drawing.Size(41, 22)
        Me.txtMuYRect.TabIndex = 7
        Me.txtMuYRect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMuXRect
        '
        Me.txtMuXRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMuXRect.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMuXRect.Location = New System.Drawing.Point(232, 107)
        Me.txtMuXRect.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMuXRect.Name = "txtMuXRect"
        Me.txtMuXRect.Size = New System.Drawing.Size(41, 22)
        Me.txtMuXRect.TabIndex = 6
        Me.txtMuXRect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVuRect
        '
        Me.txtVuRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVuRect.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVuRect.Location = New System.Drawing.Point(142, 181)
        Me.txtVuRect.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVuRect.Name = "txtVuRect"
        Me.txtVuRect.Size = New System.Drawing.Size(36, 22)
        Me.txtVuRect.TabIndex = 5
        Me.txtVuRect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(173, 245)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "in."
        '
        'txtColXDim
        '
        Me.txtColXDim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColXDim.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColXDim.Location = New System.Drawing.Point(142, 243)
        Me.txtColXDim.Margin = New System.Windows.Forms.Padding(2)
        Me.txtColXDim.Name = "txtColXDim"
        Me.txtColXDim.Size = New System.Drawing.Size(29, 22)
        Me.txtColXDim.TabIndex = 3
        Me.txtColXDim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 136)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "in."
        '
        'txtColYDim
        '
        Me.txtColYDim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColYDim.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColYDim.Location = New System.Drawing.Point(41, 136)
        Me.txtColYDim.Margin = New System.Windows.Forms.Padding(2)
        Me.txtColYDim.Name = "txtColYDim"
        Me.txtColYDim.Size = New System.Drawing.Size(29, 22)
        Me.txtColYDim.TabIndex = 1
        Me.txtColYDim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxRectCol
        '
        Me.PictureBoxRectCol.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PictureBoxRectCol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxRectCol.Image = My.Resources.Resources.Rectangular_Column_Corner
        Me.PictureBoxRectCol.Location = New System.Drawing.Point(8, 3)
        Me.PictureBoxRectCol.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBoxRectCol.Name = "PictureBoxRectCol"
        Me.PictureBoxRectCol.Size = New System.Drawing.Size(309, 300)
        Me.PictureBoxRectCol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxRectCol.TabIndex = 0
        Me.PictureBoxRectCol.TabStop = False
        '
        'PanelRoundCol
        '
        Me.PanelRoundCol.Controls.Add(Me.txtMuYCirc)
        Me.PanelRoundCol.Controls.Add(Me.txtMuXCirc)
        Me.PanelRoundCol.Controls.Add(Me.txtVuCirc)
        Me.PanelRoundCol.Controls.Add(Me.Label3)
        Me.PanelRoundCol.Controls.Add(Me.txtColDia)
        Me.PanelRoundCol.Controls.Add(Me.PictureBoxRoundCol)
        Me.PanelRoundCol.Location = New System.Drawing.Point(924, 105)
        Me.PanelRoundCol.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelRoundCol.Name = "PanelRoundCol"
        Me.PanelRoundCol.Size = New System.Drawing.Size(477, 468)
        Me.PanelRoundCol.TabIndex = 31
        '
        'txtMuYCirc
        '
        Me.txtMuYCirc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMuYCirc.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMuYCirc.Location = New System.Drawing.Point(178, 35)
        Me.txtMuYCirc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMuYCirc.Name = "txtMuYCirc"
        Me.txtMuYCirc.Size = New System.Drawing.Size(41, 22)
        Me.txtMuYCirc.TabIndex = 7
        Me.txtMuYCirc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMuXCirc
        '
        Me.txtMuXCirc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMuXCirc.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMuXCirc.Location = New System.Drawing.Point(239, 112)
        Me.txtMuXCirc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMuXCirc.Name = "txtMuXCirc"
        Me.txtMuXCirc.Size = New System.Drawing.Size(41, 22)
        Me.txtMuXCirc.TabIndex = 6
        Me.txtMuXCirc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVuCirc
        '
        Me.txtVuCirc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVuCirc.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVuCirc.Location = New System.Drawing.Point(142, 183)
        Me.txtVuCirc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVuCirc.Name = "txtVuCirc"
        Me.txtVuCirc.Size = New System.Drawing.Size(36, 22)
        Me.txtVuCirc.TabIndex = 5
        Me.txtVuCirc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(163, 245)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "in."
        '
        'txtColDia
        '
        Me.txtColDia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColDia.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColDia.Location = New System.Drawing.Point(133, 243)
        Me.txtColDia.Margin = New System.Windows.Forms.Padding(2)
        Me.txtColDia.Name = "txtColDia"
        Me.txtColDia.Size = New System.Drawing.Size(29, 22)
        Me.txtColDia.TabIndex = 3
        Me.txtColDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBoxRoundCol
        '
        Me.PictureBoxRoundCol.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PictureBoxRoundCol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBoxRoundCol.Image = My.Resources.Resources.Circular_Column_Corner
        Me.PictureBoxRoundCol.InitialImage = CType(resources.GetObject("PictureBoxRoundCol.InitialImage"), System.Drawing.Image)
        Me.PictureBoxRoundCol.Location = New System.Drawing.Point(2, 2)
        Me.PictureBoxRoundCol.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBoxRoundCol.Name = "PictureBoxRoundCol"
        Me.PictureBoxRoundCol.Size = New System.Drawing.Size(316, 310)
        Me.PictureBoxRoundCol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxRoundCol.TabIndex = 0
        Me.PictureBoxRoundCol.TabStop = False
        '
        'btnCalc
        '
        Me.btnCalc.FlatAppearance.BorderSize = 3
        Me.btnCalc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalc.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCalc.Location = New System.Drawing.Point(329, 457)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(174, 69)
        Me.btnCalc.TabIndex = 32
        Me.btnCalc.Text = "Calculate"
        Me.btnCalc.UseVisualStyleBackColor = True
        '
        'PanelResults
        '
        Me.PanelResults.AutoSize = True
        Me.PanelResults.Controls.Add(Me.lblHeadT)
        Me.PanelResults.Controls.Add(Me.lblRailT)
        Me.PanelResults.Controls.Add(Me.lblRailW)
        Me.PanelResults.Controls.Add(Me.lblHeadDia)
        Me.PanelResults.Controls.Add(Me.lblStudDia)
        Me.PanelResults.Controls.Add(Me.lblRailLength)
        Me.PanelResults.Controls.Add(Me.lblSpacingS)
        Me.PanelResults.Controls.Add(Me.lblSo)
        Me.PanelResults.Controls.Add(Me.lblResults)
        Me.PanelResults.Controls.Add(Me.lblStudsPerRail)
        Me.PanelResults.Controls.Add(Me.lblTotalRails)
        Me.PanelResults.Location = New System.Drawing.Point(27, 617)
        Me.PanelResults.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelResults.Name = "PanelResults"
        Me.PanelResults.Size = New System.Drawing.Size(422, 432)
        Me.PanelResults.TabIndex = 34
        '
        'lblHeadT
        '
        Me.lblHeadT.AutoSize = True
        Me.lblHeadT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadT.Location = New System.Drawing.Point(10, 174)
        Me.lblHeadT.Margin = New System.Windows.Forms.Padding(3)
        Me.lblHeadT.Name = "lblHeadT"
        Me.lblHeadT.Size = New System.Drawing.Size(51, 19)
        Me.lblHeadT.TabIndex = 10
        Me.lblHeadT.Text = "HeadT"
        '
        'lblRailT
        '
        Me.lblRailT.AutoSize = True
        Me.lblRailT.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRailT.Location = New System.Drawing.Point(10, 245)
        Me.lblRailT.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRailT.Name = "lblRailT"
        Me.lblRailT.Size = New System.Drawing.Size(41, 19)
        Me.lblRailT.TabIndex = 9
        Me.lblRailT.Text = "RailT"
        '
        'lblRailW
        '
        Me.lblRailW.AutoSize = True
        Me.lblRailW.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRailW.Location = New System.Drawing.Point(10, 221)
        Me.lblRailW.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRailW.Name = "lblRailW"
        Me.lblRailW.Size = New System.Drawing.Size(47, 19)
        Me.lblRailW.TabIndex = 8
        Me.lblRailW.Text = "RailW"
        '
        'lblHeadDia
        '
        Me.lblHeadDia.AutoSize = True
        Me.lblHeadDia.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadDia.Location = New System.Drawing.Point(9, 150)
        Me.lblHeadDia.Margin = New System.Windows.Forms.Padding(3)
        Me.lblHeadDia.Name = "lblHeadDia"
        Me.lblHeadDia.Size = New System.Drawing.Size(63, 19)
        Me.lblHeadDia.TabIndex = 7
        Me.lblHeadDia.Text = "HeadDia"
        '
        'lblStudDia
        '
        Me.lblStudDia.AutoSize = True
        Me.lblStudDia.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStudDia.Location = New System.Drawing.Point(9, 126)
        Me.lblStudDia.Margin = New System.Windows.Forms.Padding(3)
        Me.lblStudDia.Name = "lblStudDia"
        Me.lblStudDia.Size = New System.Drawing.Size(58, 19)
        Me.lblStudDia.TabIndex = 6
        Me.lblStudDia.Text = "StudDia"
        '
        'lblRailLength
        '
        Me.lblRailLength.AutoSize = True
        Me.lblRailLength.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRailLength.Location = New System.Drawing.Point(10, 198)
        Me.lblRailLength.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRailLength.Name = "lblRailLength"
        Me.lblRailLength.Size = New System.Drawing.Size(73, 19)
        Me.lblRailLength.TabIndex = 5
        Me.lblRailLength.Text = "RailLength"
        '
        'lblSpacingS
        '
        Me.lblSpacingS.AutoSize = True
        Me.lblSpacingS.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpacingS.Location = New System.Drawing.Point(10, 102)
        Me.lblSpacingS.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSpacingS.Name = "lblSpacingS"
        Me.lblSpacingS.Size = New System.Drawing.Size(66, 19)
        Me.lblSpacingS.TabIndex = 4
        Me.lblSpacingS.Text = "SpacingS"
        '
        'lblSo
        '
        Me.lblSo.AutoSize = True
        Me.lblSo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSo.Location = New System.Drawing.Point(10, 78)
        Me.lblSo.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSo.Name = "lblSo"
        Me.lblSo.Size = New System.Drawing.Size(74, 19)
        Me.lblSo.TabIndex = 3
        Me.lblSo.Text = "SpacingSo"
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.lblResults.Location = New System.Drawing.Point(10, 10)
        Me.lblResults.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(70, 22)
        Me.lblResults.TabIndex = 2
        Me.lblResults.Text = "Results"
        '
        'lblStudsPerRail
        '
        Me.lblStudsPerRail.AutoSize = True
        Me.lblStudsPerRail.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStudsPerRail.Location = New System.Drawing.Point(10, 55)
        Me.lblStudsPerRail.Margin = New System.Windows.Forms.Padding(3)
        Me.lblStudsPerRail.Name = "lblStudsPerRail"
        Me.lblStudsPerRail.Size = New System.Drawing.Size(87, 19)
        Me.lblStudsPerRail.TabIndex = 1
        Me.lblStudsPerRail.Text = "StudsPerRail"
        '
        'lblTotalRails
        '
        Me.lblTotalRails.AutoSize = True
        Me.lblTotalRails.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRails.Location = New System.Drawing.Point(9, 34)
        Me.lblTotalRails.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTotalRails.Name = "lblTotalRails"
        Me.lblTotalRails.Size = New System.Drawing.Size(68, 19)
        Me.lblTotalRails.TabIndex = 0
        Me.lblTotalRails.Text = "TotalRails"
        '
        'PictureBoxRailElevation
        '
        Me.PictureBoxRailElevation.Location = New System.Drawing.Point(71, 1178)
        Me.PictureBoxRailElevation.Margin = New System.Windows.Forms.Padding(2, 2, 2, 20)
        Me.PictureBoxRailElevation.Name = "PictureBoxRailElevation"
        Me.PictureBoxRailElevation.Size = New System.Drawing.Size(1200, 429)
        Me.PictureBoxRailElevation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRailElevation.TabIndex = 35
        Me.PictureBoxRailElevation.TabStop = False
        '
        'PictureBoxPlanView
        '
        Me.PictureBoxPlanView.Location = New System.Drawing.Point(537, 577)
        Me.PictureBoxPlanView.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBoxPlanView.Name = "PictureBoxPlanView"
        Me.PictureBoxPlanView.Size = New System.Drawing.Size(573, 597)
        Me.PictureBoxPlanView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxPlanView.TabIndex = 33
        Me.PictureBoxPlanView.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(2001, 24)
        Me.MenuStrip1.TabIndex = 36
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 22)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator5})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(52, 22)
        Me.HelpToolStripMenuItem.Text = "&About"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(57, 6)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator6, Me.toolStripSeparator7, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(2001, 31)
        Me.ToolStrip1.TabIndex = 37
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(28, 28)
        Me.NewToolStripButton.Text = "&New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(28, 28)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(28, 28)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(28, 28)
        Me.PrintToolStripButton.Text = "&Print"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(28, 28)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(198, 48)
        Me.DateTimePicker1.Margin = New System.Windows.Forms.Padding(2)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(183, 20)
        Me.DateTimePicker1.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(319, 332)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 19)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Concrete Strength:"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1009, 690)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PictureBoxRailElevation)
        Me.Controls.Add(Me.PanelResults)
        Me.Controls.Add(Me.PictureBoxPlanView)
        Me.Controls.Add(Me.btnCalc)
        Me.Controls.Add(Me.PanelRoundCol)
        Me.Controls.Add(Me.PanelRectCol)
        Me.Controls.Add(Me.GroupBoxColumn)
        Me.Controls.Add(Me.lblColProps)
        Me.Controls.Add(Me.GroupBoxStudDiameter)
        Me.Controls.Add(Me.lblShearStudProps)
        Me.Controls.Add(Me.lblIn4)
        Me.Controls.Add(Me.txtBotCover)
        Me.Controls.Add(Me.lblBotCover)
        Me.Controls.Add(Me.lblIn3)
        Me.Controls.Add(Me.txtTopCover)
        Me.Controls.Add(Me.lblTopCover)
        Me.Controls.Add(Me.lblpsi2)
        Me.Controls.Add(Me.txtConcStrength)
        Me.Controls.Add(Me.lblConcStrength)
        Me.Controls.Add(Me.lblpsi1)
        Me.Controls.Add(Me.txtMinPT)
        Me.Controls.Add(Me.lblMinPT)
        Me.Controls.Add(Me.lblIn2)
        Me.Controls.Add(Me.txtEffD)
        Me.Controls.Add(Me.lblEffD)
        Me.Controls.Add(Me.lblIn1)
        Me.Controls.Add(Me.txtSlabT)
        Me.Controls.Add(Me.lblSlabT)
        Me.Controls.Add(Me.lblSlabProps)
        Me.Controls.Add(Me.GroupBoxDesignCode)
        Me.Controls.Add(Me.txtProjectName)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.lblProjectInfo)
        Me.Controls.Add(Me.lblTitle1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmMain"
        Me.ShowIcon = False
        Me.Text = "LanriRix"
        Me.GroupBoxDesignCode.ResumeLayout(False)
        Me.GroupBoxDesignCode.PerformLayout()
        Me.GroupBoxStudDiameter.ResumeLayout(False)
        Me.GroupBoxStudDiameter.PerformLayout()
        Me.GroupBoxColumn.ResumeLayout(False)
        Me.GroupBoxColumn.PerformLayout()
        Me.PanelRectCol.ResumeLayout(False)
        Me.PanelRectCol.PerformLayout()
        CType(Me.PictureBoxRectCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRoundCol.ResumeLayout(False)
        Me.PanelRoundCol.PerformLayout()
        CType(Me.PictureBoxRoundCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelResults.ResumeLayout(False)
        Me.PanelResults.PerformLayout()
        CType(Me.PictureBoxRailElevation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPlanView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle1 As Label
    Friend WithEvents lblProjectInfo As Label
    Friend WithEvents lblProjectName As Label
    Friend WithEvents GroupBoxDesignCode As GroupBox
    Friend WithEvents RadioACI As RadioButton
    Friend WithEvents RadioESR As RadioButton
    Friend WithEvents lblSlabProps As Label
    Friend WithEvents lblSlabT As Label
    Friend WithEvents lblIn1 As Label
    Friend WithEvents lblIn2 As Label
    Friend WithEvents lblEffD As Label
    Friend WithEvents lblpsi1 As Label
    Friend WithEvents lblMinPT As Label
    Friend WithEvents lblpsi2 As Label
    Friend WithEvents lblConcStrength As Label
    Friend WithEvents lblIn3 As Label
    Friend WithEvents lblTopCover As Label
    Friend WithEvents lblIn4 As Label
    Friend WithEvents lblBotCover As Label
    Friend WithEvents lblShearStudProps As Label
    Friend WithEvents GroupBoxStudDiameter As GroupBox
    Friend WithEvents Radio12Stud As RadioButton
    Friend WithEvents Radio38Stud As RadioButton
    Friend WithEvents GroupBoxColumn As GroupBox
    Friend WithEvents RadioRoundCol As RadioButton
    Friend WithEvents RadioRectCol As RadioButton
    Friend WithEvents lblColProps As Label
    Friend WithEvents LocationCombo As ComboBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents PanelRectCol As Panel
    Friend WithEvents PictureBoxRectCol As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMuYRect As TextBox
    Friend WithEvents txtMuXRect As TextBox
    Friend WithEvents txtVuRect As TextBox
    Friend WithEvents PanelRoundCol As Panel
    Friend WithEvents txtMuYCirc As TextBox
    Friend WithEvents txtMuXCirc As TextBox
    Friend WithEvents txtVuCirc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtColDia As TextBox
    Friend WithEvents PictureBoxRoundCol As PictureBox
    Friend WithEvents btnCalc As Button
    Friend WithEvents Radio58Stud As RadioButton
    Friend WithEvents PictureBoxPlanView As PictureBox
    Friend WithEvents PanelResults As Panel
    Friend WithEvents lblSo As Label
    Friend WithEvents lblResults As Label
    Friend WithEvents lblStudsPerRail As Label
    Friend WithEvents lblRailT As Label
    Friend WithEvents lblRailW As Label
    Friend WithEvents lblHeadDia As Label
    Friend WithEvents lblStudDia As Label
    Friend WithEvents lblRailLength As Label
    Friend WithEvents lblSpacingS As Label
    Friend WithEvents lblHeadT As Label
    Friend WithEvents PictureBoxRailElevation As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Radio34Stud As System.Windows.Forms.RadioButton
    Friend WithEvents lblTotalRails As System.Windows.Forms.Label
    Public WithEvents txtSlabT As System.Windows.Forms.TextBox
    Public WithEvents txtProjectName As System.Windows.Forms.TextBox
    Public WithEvents txtEffD As System.Windows.Forms.TextBox
    Public WithEvents txtMinPT As System.Windows.Forms.TextBox
    Public WithEvents txtConcStrength As System.Windows.Forms.TextBox
    Public WithEvents txtTopCover As System.Windows.Forms.TextBox
    Public WithEvents txtBotCover As System.Windows.Forms.TextBox
    Public WithEvents txtColXDim As System.Windows.Forms.TextBox
    Public WithEvents txtColYDim As System.Windows.Forms.TextBox

End Class
