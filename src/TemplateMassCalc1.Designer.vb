<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TemplateMassCalc1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txbSequence = New System.Windows.Forms.TextBox()
        Me.lblSequence = New System.Windows.Forms.Label()
        Me.btnFindMass = New System.Windows.Forms.Button()
        Me.RdbMonoisotopicMass = New System.Windows.Forms.RadioButton()
        Me.RdbAverageMass = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ckbN15 = New System.Windows.Forms.CheckBox()
        Me.ckbAlkCysteine = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPyroGlutamate = New System.Windows.Forms.CheckBox()
        Me.chbUserDefinedMass = New System.Windows.Forms.CheckBox()
        Me.txbAddMass = New System.Windows.Forms.TextBox()
        Me.lblMass2Add = New System.Windows.Forms.Label()
        Me.lblBaseResidue = New System.Windows.Forms.Label()
        Me.txbUserResidue = New System.Windows.Forms.TextBox()
        Me.txbIons = New System.Windows.Forms.TextBox()
        Me.lblProdIonBox = New System.Windows.Forms.Label()
        Me.chbRandK = New System.Windows.Forms.CheckBox()
        Me.Chb_Acetylation = New System.Windows.Forms.CheckBox()
        Me.lblmz2 = New System.Windows.Forms.Label()
        Me.lblmz3 = New System.Windows.Forms.Label()
        Me.lblmz1 = New System.Windows.Forms.Label()
        Me.txbmz2 = New System.Windows.Forms.TextBox()
        Me.txbmz1 = New System.Windows.Forms.TextBox()
        Me.lblOutputMass = New System.Windows.Forms.Label()
        Me.txbMass = New System.Windows.Forms.TextBox()
        Me.txbmz3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkbxNtermEthyl = New System.Windows.Forms.CheckBox()
        Me.rdbC12diethyl = New System.Windows.Forms.RadioButton()
        Me.rdbC13diethyl = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ToolStripMenuResidueCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.RArginineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NAsparagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAspartateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CCysteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EGlutamateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QGlutamineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GGlycineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HHistidineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IIsoleucineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LLeucineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KLysineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MMethionineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FPhenylalanineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PProlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSerineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TThreonineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WTryptophanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YTyrosineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VValineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.U80SeCysteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X78SeCysteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Carboxymethyl80SeCysteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Carboxymethyl78SeCystToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarboxymethylCysteineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarboxymethylCysteineToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarboxymethylCysteineToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PyroglutamateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BUserDefinedResidueMassToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OPyrrolysineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JPhosphoSerineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhosphoThreonineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhosphoTyrosineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuResidueFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.CHONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.R6121400ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.N462200ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.D453100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.C351110ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.E573100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Q582200ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.G231100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.H671300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.I6111100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.L6111100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.K6121200ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.M591110ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F991100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P571100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.S352100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.T472100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.W11101200ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Y992100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.V591100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.U351101ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.X351101ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.O1219320000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.J361500001ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstructionsForUseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuthorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Version10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseOfThisProgramMayBeCitedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txbSequence
        '
        Me.txbSequence.Location = New System.Drawing.Point(52, 45)
        Me.txbSequence.Multiline = True
        Me.txbSequence.Name = "txbSequence"
        Me.txbSequence.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txbSequence.Size = New System.Drawing.Size(245, 130)
        Me.txbSequence.TabIndex = 0
        '
        'lblSequence
        '
        Me.lblSequence.AutoSize = True
        Me.lblSequence.Location = New System.Drawing.Point(49, 29)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(56, 13)
        Me.lblSequence.TabIndex = 7
        Me.lblSequence.Text = "Sequence"
        '
        'btnFindMass
        '
        Me.btnFindMass.Location = New System.Drawing.Point(314, 106)
        Me.btnFindMass.Name = "btnFindMass"
        Me.btnFindMass.Size = New System.Drawing.Size(75, 23)
        Me.btnFindMass.TabIndex = 6
        Me.btnFindMass.Text = "--Find Mass--"
        Me.btnFindMass.UseVisualStyleBackColor = True
        '
        'RdbMonoisotopicMass
        '
        Me.RdbMonoisotopicMass.AutoSize = True
        Me.RdbMonoisotopicMass.Location = New System.Drawing.Point(316, 69)
        Me.RdbMonoisotopicMass.Name = "RdbMonoisotopicMass"
        Me.RdbMonoisotopicMass.Size = New System.Drawing.Size(215, 17)
        Me.RdbMonoisotopicMass.TabIndex = 2
        Me.RdbMonoisotopicMass.Text = "Monoisotopic mass of peptide sequence"
        Me.ToolTip1.SetToolTip(Me.RdbMonoisotopicMass, "Returns mass in Daltons of target sequence " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "calculated using monoisotopic elemental m" & _
        "asses.")
        Me.RdbMonoisotopicMass.UseVisualStyleBackColor = True
        '
        'RdbAverageMass
        '
        Me.RdbAverageMass.AutoSize = True
        Me.RdbAverageMass.Location = New System.Drawing.Point(315, 45)
        Me.RdbAverageMass.Name = "RdbAverageMass"
        Me.RdbAverageMass.Size = New System.Drawing.Size(192, 17)
        Me.RdbAverageMass.TabIndex = 1
        Me.RdbAverageMass.Text = "Average mass of peptide sequence"
        Me.ToolTip1.SetToolTip(Me.RdbAverageMass, "Returns mass in Daltons calculated using" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "average elemental masses.")
        Me.RdbAverageMass.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(995, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.LinkVisited = True
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(445, 17)
        Me.ToolStripStatusLabel1.Text = "Elemental masses from http://www.physics.pelsalio.gov/PhysRefData/Compositions/index." & _
            "html"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(535, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ckbN15
        '
        Me.ckbN15.AutoSize = True
        Me.ckbN15.Location = New System.Drawing.Point(395, 112)
        Me.ckbN15.Name = "ckbN15"
        Me.ckbN15.Size = New System.Drawing.Size(113, 17)
        Me.ckbN15.TabIndex = 12
        Me.ckbN15.Text = "N-15 isotopic label"
        Me.ckbN15.UseVisualStyleBackColor = True
        '
        'ckbAlkCysteine
        '
        Me.ckbAlkCysteine.AutoSize = True
        Me.ckbAlkCysteine.Location = New System.Drawing.Point(395, 158)
        Me.ckbAlkCysteine.Name = "ckbAlkCysteine"
        Me.ckbAlkCysteine.Size = New System.Drawing.Size(164, 17)
        Me.ckbAlkCysteine.TabIndex = 13
        Me.ckbAlkCysteine.Text = "Carboxyamidomethyl cysteine"
        Me.ckbAlkCysteine.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(392, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Options"
        '
        'chkPyroGlutamate
        '
        Me.chkPyroGlutamate.AutoSize = True
        Me.chkPyroGlutamate.Location = New System.Drawing.Point(395, 182)
        Me.chkPyroGlutamate.Name = "chkPyroGlutamate"
        Me.chkPyroGlutamate.Size = New System.Drawing.Size(145, 17)
        Me.chkPyroGlutamate.TabIndex = 15
        Me.chkPyroGlutamate.Text = "N-terminal pyro-glutamate"
        Me.chkPyroGlutamate.UseVisualStyleBackColor = True
        '
        'chbUserDefinedMass
        '
        Me.chbUserDefinedMass.AutoSize = True
        Me.chbUserDefinedMass.Location = New System.Drawing.Point(395, 205)
        Me.chbUserDefinedMass.Name = "chbUserDefinedMass"
        Me.chbUserDefinedMass.Size = New System.Drawing.Size(168, 17)
        Me.chbUserDefinedMass.TabIndex = 16
        Me.chbUserDefinedMass.Text = "User Defined Mass for B code"
        Me.chbUserDefinedMass.UseVisualStyleBackColor = True
        '
        'txbAddMass
        '
        Me.txbAddMass.Enabled = False
        Me.txbAddMass.Location = New System.Drawing.Point(659, 205)
        Me.txbAddMass.Name = "txbAddMass"
        Me.txbAddMass.Size = New System.Drawing.Size(100, 20)
        Me.txbAddMass.TabIndex = 17
        '
        'lblMass2Add
        '
        Me.lblMass2Add.AutoSize = True
        Me.lblMass2Add.Enabled = False
        Me.lblMass2Add.Location = New System.Drawing.Point(656, 189)
        Me.lblMass2Add.Name = "lblMass2Add"
        Me.lblMass2Add.Size = New System.Drawing.Size(143, 13)
        Me.lblMass2Add.TabIndex = 18
        Me.lblMass2Add.Text = "Mass to add to base  residue"
        '
        'lblBaseResidue
        '
        Me.lblBaseResidue.AutoSize = True
        Me.lblBaseResidue.Enabled = False
        Me.lblBaseResidue.Location = New System.Drawing.Point(568, 189)
        Me.lblBaseResidue.Name = "lblBaseResidue"
        Me.lblBaseResidue.Size = New System.Drawing.Size(73, 13)
        Me.lblBaseResidue.TabIndex = 20
        Me.lblBaseResidue.Text = "Base Residue"
        '
        'txbUserResidue
        '
        Me.txbUserResidue.Enabled = False
        Me.txbUserResidue.Location = New System.Drawing.Point(573, 205)
        Me.txbUserResidue.Name = "txbUserResidue"
        Me.txbUserResidue.Size = New System.Drawing.Size(22, 20)
        Me.txbUserResidue.TabIndex = 19
        '
        'txbIons
        '
        Me.txbIons.BackColor = System.Drawing.SystemColors.Info
        Me.txbIons.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbIons.Location = New System.Drawing.Point(2, 61)
        Me.txbIons.Multiline = True
        Me.txbIons.Name = "txbIons"
        Me.txbIons.ReadOnly = True
        Me.txbIons.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txbIons.Size = New System.Drawing.Size(971, 386)
        Me.txbIons.TabIndex = 27
        Me.txbIons.WordWrap = False
        '
        'lblProdIonBox
        '
        Me.lblProdIonBox.AutoSize = True
        Me.lblProdIonBox.Location = New System.Drawing.Point(11, 35)
        Me.lblProdIonBox.Name = "lblProdIonBox"
        Me.lblProdIonBox.Size = New System.Drawing.Size(133, 13)
        Me.lblProdIonBox.TabIndex = 28
        Me.lblProdIonBox.Text = "Monoisotopic Product Ions"
        '
        'chbRandK
        '
        Me.chbRandK.AutoSize = True
        Me.chbRandK.Location = New System.Drawing.Point(395, 135)
        Me.chbRandK.Name = "chbRandK"
        Me.chbRandK.Size = New System.Drawing.Size(202, 17)
        Me.chbRandK.TabIndex = 29
        Me.chbRandK.Text = "[15-N and 13-C]- Arginine and -Lysine"
        Me.chbRandK.UseVisualStyleBackColor = True
        '
        'Chb_Acetylation
        '
        Me.Chb_Acetylation.AutoSize = True
        Me.Chb_Acetylation.Location = New System.Drawing.Point(395, 229)
        Me.Chb_Acetylation.Name = "Chb_Acetylation"
        Me.Chb_Acetylation.Size = New System.Drawing.Size(127, 17)
        Me.Chb_Acetylation.TabIndex = 31
        Me.Chb_Acetylation.Text = "N-terminal acetylation"
        Me.Chb_Acetylation.UseVisualStyleBackColor = True
        '
        'lblmz2
        '
        Me.lblmz2.AutoSize = True
        Me.lblmz2.Location = New System.Drawing.Point(625, 15)
        Me.lblmz2.Name = "lblmz2"
        Me.lblmz2.Size = New System.Drawing.Size(40, 13)
        Me.lblmz2.TabIndex = 25
        Me.lblmz2.Text = "m/z +2"
        '
        'lblmz3
        '
        Me.lblmz3.AutoSize = True
        Me.lblmz3.Location = New System.Drawing.Point(703, 15)
        Me.lblmz3.Name = "lblmz3"
        Me.lblmz3.Size = New System.Drawing.Size(40, 13)
        Me.lblmz3.TabIndex = 26
        Me.lblmz3.Text = "m/z +3"
        '
        'lblmz1
        '
        Me.lblmz1.AutoSize = True
        Me.lblmz1.Location = New System.Drawing.Point(542, 15)
        Me.lblmz1.Name = "lblmz1"
        Me.lblmz1.Size = New System.Drawing.Size(40, 13)
        Me.lblmz1.TabIndex = 24
        Me.lblmz1.Text = "m/z +1"
        '
        'txbmz2
        '
        Me.txbmz2.BackColor = System.Drawing.SystemColors.Info
        Me.txbmz2.Location = New System.Drawing.Point(613, 35)
        Me.txbmz2.Name = "txbmz2"
        Me.txbmz2.Size = New System.Drawing.Size(67, 20)
        Me.txbmz2.TabIndex = 22
        Me.txbmz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbmz1
        '
        Me.txbmz1.BackColor = System.Drawing.SystemColors.Info
        Me.txbmz1.Location = New System.Drawing.Point(528, 35)
        Me.txbmz1.Name = "txbmz1"
        Me.txbmz1.Size = New System.Drawing.Size(67, 20)
        Me.txbmz1.TabIndex = 21
        Me.txbmz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutputMass
        '
        Me.lblOutputMass.AutoSize = True
        Me.lblOutputMass.Location = New System.Drawing.Point(433, 15)
        Me.lblOutputMass.Name = "lblOutputMass"
        Me.lblOutputMass.Size = New System.Drawing.Size(77, 13)
        Me.lblOutputMass.TabIndex = 10
        Me.lblOutputMass.Text = "Mass (Daltons)"
        '
        'txbMass
        '
        Me.txbMass.BackColor = System.Drawing.SystemColors.Info
        Me.txbMass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbMass.Location = New System.Drawing.Point(435, 35)
        Me.txbMass.Name = "txbMass"
        Me.txbMass.ReadOnly = True
        Me.txbMass.Size = New System.Drawing.Size(74, 20)
        Me.txbMass.TabIndex = 8
        Me.txbMass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txbmz3
        '
        Me.txbmz3.BackColor = System.Drawing.SystemColors.Info
        Me.txbmz3.Location = New System.Drawing.Point(695, 35)
        Me.txbmz3.Name = "txbmz3"
        Me.txbmz3.Size = New System.Drawing.Size(67, 20)
        Me.txbmz3.TabIndex = 23
        Me.txbmz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblmz3)
        Me.GroupBox1.Controls.Add(Me.txbmz3)
        Me.GroupBox1.Controls.Add(Me.lblmz2)
        Me.GroupBox1.Controls.Add(Me.lblmz1)
        Me.GroupBox1.Controls.Add(Me.txbMass)
        Me.GroupBox1.Controls.Add(Me.lblProdIonBox)
        Me.GroupBox1.Controls.Add(Me.txbmz2)
        Me.GroupBox1.Controls.Add(Me.txbIons)
        Me.GroupBox1.Controls.Add(Me.lblOutputMass)
        Me.GroupBox1.Controls.Add(Me.txbmz1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 252)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(979, 453)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Results"
        '
        'chkbxNtermEthyl
        '
        Me.chkbxNtermEthyl.AutoSize = True
        Me.chkbxNtermEthyl.Location = New System.Drawing.Point(18, 15)
        Me.chkbxNtermEthyl.Name = "chkbxNtermEthyl"
        Me.chkbxNtermEthyl.Size = New System.Drawing.Size(129, 17)
        Me.chkbxNtermEthyl.TabIndex = 33
        Me.chkbxNtermEthyl.Text = "N-terminal diethylation"
        Me.chkbxNtermEthyl.UseVisualStyleBackColor = True
        '
        'rdbC12diethyl
        '
        Me.rdbC12diethyl.AutoSize = True
        Me.rdbC12diethyl.Checked = True
        Me.rdbC12diethyl.Enabled = False
        Me.rdbC12diethyl.Location = New System.Drawing.Point(46, 38)
        Me.rdbC12diethyl.Name = "rdbC12diethyl"
        Me.rdbC12diethyl.Size = New System.Drawing.Size(70, 17)
        Me.rdbC12diethyl.TabIndex = 34
        Me.rdbC12diethyl.TabStop = True
        Me.rdbC12diethyl.Text = "C-12 form"
        Me.rdbC12diethyl.UseVisualStyleBackColor = True
        '
        'rdbC13diethyl
        '
        Me.rdbC13diethyl.AutoSize = True
        Me.rdbC13diethyl.Enabled = False
        Me.rdbC13diethyl.Location = New System.Drawing.Point(46, 58)
        Me.rdbC13diethyl.Name = "rdbC13diethyl"
        Me.rdbC13diethyl.Size = New System.Drawing.Size(70, 17)
        Me.rdbC13diethyl.TabIndex = 35
        Me.rdbC13diethyl.Text = "C-13 form"
        Me.rdbC13diethyl.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkbxNtermEthyl)
        Me.GroupBox2.Controls.Add(Me.rdbC13diethyl)
        Me.GroupBox2.Controls.Add(Me.rdbC12diethyl)
        Me.GroupBox2.Location = New System.Drawing.Point(659, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Group A"
        '
        'ToolStripMenuResidueCode
        '
        Me.ToolStripMenuResidueCode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.RArginineToolStripMenuItem, Me.NAsparagineToolStripMenuItem, Me.DAspartateToolStripMenuItem, Me.CCysteineToolStripMenuItem, Me.EGlutamateToolStripMenuItem, Me.QGlutamineToolStripMenuItem, Me.GGlycineToolStripMenuItem, Me.HHistidineToolStripMenuItem, Me.IIsoleucineToolStripMenuItem, Me.LLeucineToolStripMenuItem, Me.KLysineToolStripMenuItem, Me.MMethionineToolStripMenuItem, Me.FPhenylalanineToolStripMenuItem, Me.PProlineToolStripMenuItem, Me.SSerineToolStripMenuItem, Me.TThreonineToolStripMenuItem, Me.WTryptophanToolStripMenuItem, Me.YTyrosineToolStripMenuItem, Me.VValineToolStripMenuItem, Me.U80SeCysteineToolStripMenuItem, Me.X78SeCysteineToolStripMenuItem, Me.Carboxymethyl80SeCysteineToolStripMenuItem, Me.Carboxymethyl78SeCystToolStripMenuItem, Me.CarboxymethylCysteineToolStripMenuItem, Me.CarboxymethylCysteineToolStripMenuItem1, Me.CarboxymethylCysteineToolStripMenuItem2, Me.PyroglutamateToolStripMenuItem, Me.BUserDefinedResidueMassToolStripMenuItem, Me.OPyrrolysineToolStripMenuItem, Me.JPhosphoSerineToolStripMenuItem, Me.PhosphoThreonineToolStripMenuItem, Me.PhosphoTyrosineToolStripMenuItem})
        Me.ToolStripMenuResidueCode.Name = "ToolStripMenuResidueCode"
        Me.ToolStripMenuResidueCode.Size = New System.Drawing.Size(88, 20)
        Me.ToolStripMenuResidueCode.Text = "Residue codes"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 21)
        Me.ToolStripTextBox1.Text = "A  Alanine"
        '
        'RArginineToolStripMenuItem
        '
        Me.RArginineToolStripMenuItem.Name = "RArginineToolStripMenuItem"
        Me.RArginineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.RArginineToolStripMenuItem.Text = "R  Arginine"
        '
        'NAsparagineToolStripMenuItem
        '
        Me.NAsparagineToolStripMenuItem.Name = "NAsparagineToolStripMenuItem"
        Me.NAsparagineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.NAsparagineToolStripMenuItem.Text = "N  Asparagine"
        '
        'DAspartateToolStripMenuItem
        '
        Me.DAspartateToolStripMenuItem.Name = "DAspartateToolStripMenuItem"
        Me.DAspartateToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DAspartateToolStripMenuItem.Text = "D  Aspartate"
        '
        'CCysteineToolStripMenuItem
        '
        Me.CCysteineToolStripMenuItem.Name = "CCysteineToolStripMenuItem"
        Me.CCysteineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CCysteineToolStripMenuItem.Text = "C  Cysteine"
        '
        'EGlutamateToolStripMenuItem
        '
        Me.EGlutamateToolStripMenuItem.Name = "EGlutamateToolStripMenuItem"
        Me.EGlutamateToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.EGlutamateToolStripMenuItem.Text = "E  Glutamate"
        '
        'QGlutamineToolStripMenuItem
        '
        Me.QGlutamineToolStripMenuItem.Name = "QGlutamineToolStripMenuItem"
        Me.QGlutamineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.QGlutamineToolStripMenuItem.Text = "Q  Glutamine"
        '
        'GGlycineToolStripMenuItem
        '
        Me.GGlycineToolStripMenuItem.Name = "GGlycineToolStripMenuItem"
        Me.GGlycineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GGlycineToolStripMenuItem.Text = "G  Glycine"
        '
        'HHistidineToolStripMenuItem
        '
        Me.HHistidineToolStripMenuItem.Name = "HHistidineToolStripMenuItem"
        Me.HHistidineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.HHistidineToolStripMenuItem.Text = "H  Histidine"
        '
        'IIsoleucineToolStripMenuItem
        '
        Me.IIsoleucineToolStripMenuItem.Name = "IIsoleucineToolStripMenuItem"
        Me.IIsoleucineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.IIsoleucineToolStripMenuItem.Text = "I  Isoleucine"
        '
        'LLeucineToolStripMenuItem
        '
        Me.LLeucineToolStripMenuItem.Name = "LLeucineToolStripMenuItem"
        Me.LLeucineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.LLeucineToolStripMenuItem.Text = "L  Leucine"
        '
        'KLysineToolStripMenuItem
        '
        Me.KLysineToolStripMenuItem.Name = "KLysineToolStripMenuItem"
        Me.KLysineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.KLysineToolStripMenuItem.Text = "K  Lysine"
        '
        'MMethionineToolStripMenuItem
        '
        Me.MMethionineToolStripMenuItem.Name = "MMethionineToolStripMenuItem"
        Me.MMethionineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.MMethionineToolStripMenuItem.Text = "M  Methionine"
        '
        'FPhenylalanineToolStripMenuItem
        '
        Me.FPhenylalanineToolStripMenuItem.Name = "FPhenylalanineToolStripMenuItem"
        Me.FPhenylalanineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.FPhenylalanineToolStripMenuItem.Text = "F  Phenylalanine"
        '
        'PProlineToolStripMenuItem
        '
        Me.PProlineToolStripMenuItem.Name = "PProlineToolStripMenuItem"
        Me.PProlineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PProlineToolStripMenuItem.Text = "P  Proline"
        '
        'SSerineToolStripMenuItem
        '
        Me.SSerineToolStripMenuItem.Name = "SSerineToolStripMenuItem"
        Me.SSerineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SSerineToolStripMenuItem.Text = "S  Serine"
        '
        'TThreonineToolStripMenuItem
        '
        Me.TThreonineToolStripMenuItem.Name = "TThreonineToolStripMenuItem"
        Me.TThreonineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.TThreonineToolStripMenuItem.Text = "T  Threonine"
        '
        'WTryptophanToolStripMenuItem
        '
        Me.WTryptophanToolStripMenuItem.Name = "WTryptophanToolStripMenuItem"
        Me.WTryptophanToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.WTryptophanToolStripMenuItem.Text = "W  Tryptophan"
        '
        'YTyrosineToolStripMenuItem
        '
        Me.YTyrosineToolStripMenuItem.Name = "YTyrosineToolStripMenuItem"
        Me.YTyrosineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.YTyrosineToolStripMenuItem.Text = "Y  Tyrosine"
        '
        'VValineToolStripMenuItem
        '
        Me.VValineToolStripMenuItem.Name = "VValineToolStripMenuItem"
        Me.VValineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.VValineToolStripMenuItem.Text = "V  Valine"
        '
        'U80SeCysteineToolStripMenuItem
        '
        Me.U80SeCysteineToolStripMenuItem.Name = "U80SeCysteineToolStripMenuItem"
        Me.U80SeCysteineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.U80SeCysteineToolStripMenuItem.Text = "U  Se-Cysteine"
        '
        'X78SeCysteineToolStripMenuItem
        '
        Me.X78SeCysteineToolStripMenuItem.Name = "X78SeCysteineToolStripMenuItem"
        Me.X78SeCysteineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.X78SeCysteineToolStripMenuItem.Text = "X  78-Se-Cysteine"
        '
        'Carboxymethyl80SeCysteineToolStripMenuItem
        '
        Me.Carboxymethyl80SeCysteineToolStripMenuItem.Name = "Carboxymethyl80SeCysteineToolStripMenuItem"
        Me.Carboxymethyl80SeCysteineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.Carboxymethyl80SeCysteineToolStripMenuItem.Text = "Z  80-Se-Cysteine"
        '
        'Carboxymethyl78SeCystToolStripMenuItem
        '
        Me.Carboxymethyl78SeCystToolStripMenuItem.Name = "Carboxymethyl78SeCystToolStripMenuItem"
        Me.Carboxymethyl78SeCystToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.Carboxymethyl78SeCystToolStripMenuItem.Text = "*  Carboxymethyl-Se-Cysteine"
        '
        'CarboxymethylCysteineToolStripMenuItem
        '
        Me.CarboxymethylCysteineToolStripMenuItem.Name = "CarboxymethylCysteineToolStripMenuItem"
        Me.CarboxymethylCysteineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CarboxymethylCysteineToolStripMenuItem.Text = "@  Carboxymethyl-78-Se-Cysteine"
        '
        'CarboxymethylCysteineToolStripMenuItem1
        '
        Me.CarboxymethylCysteineToolStripMenuItem1.Name = "CarboxymethylCysteineToolStripMenuItem1"
        Me.CarboxymethylCysteineToolStripMenuItem1.Size = New System.Drawing.Size(252, 22)
        Me.CarboxymethylCysteineToolStripMenuItem1.Text = "#  Carboxymethyl-80-Se-Cysteine"
        '
        'CarboxymethylCysteineToolStripMenuItem2
        '
        Me.CarboxymethylCysteineToolStripMenuItem2.Name = "CarboxymethylCysteineToolStripMenuItem2"
        Me.CarboxymethylCysteineToolStripMenuItem2.Size = New System.Drawing.Size(252, 22)
        Me.CarboxymethylCysteineToolStripMenuItem2.Text = "$  Carboxyamidomethyl-Cysteine"
        '
        'PyroglutamateToolStripMenuItem
        '
        Me.PyroglutamateToolStripMenuItem.Name = "PyroglutamateToolStripMenuItem"
        Me.PyroglutamateToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PyroglutamateToolStripMenuItem.Text = "^  Pyroglutamate"
        '
        'BUserDefinedResidueMassToolStripMenuItem
        '
        Me.BUserDefinedResidueMassToolStripMenuItem.Name = "BUserDefinedResidueMassToolStripMenuItem"
        Me.BUserDefinedResidueMassToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.BUserDefinedResidueMassToolStripMenuItem.Text = "B  User defined Residue Mass"
        '
        'OPyrrolysineToolStripMenuItem
        '
        Me.OPyrrolysineToolStripMenuItem.Name = "OPyrrolysineToolStripMenuItem"
        Me.OPyrrolysineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.OPyrrolysineToolStripMenuItem.Text = "O   Pyrrolysine"
        '
        'JPhosphoSerineToolStripMenuItem
        '
        Me.JPhosphoSerineToolStripMenuItem.Name = "JPhosphoSerineToolStripMenuItem"
        Me.JPhosphoSerineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.JPhosphoSerineToolStripMenuItem.Text = "J   phospho-Serine"
        '
        'PhosphoThreonineToolStripMenuItem
        '
        Me.PhosphoThreonineToolStripMenuItem.Name = "PhosphoThreonineToolStripMenuItem"
        Me.PhosphoThreonineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PhosphoThreonineToolStripMenuItem.Text = "!   phospho-Threonine"
        '
        'PhosphoTyrosineToolStripMenuItem
        '
        Me.PhosphoTyrosineToolStripMenuItem.Name = "PhosphoTyrosineToolStripMenuItem"
        Me.PhosphoTyrosineToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PhosphoTyrosineToolStripMenuItem.Text = "%   phospho-Tyrosine"
        '
        'ToolStripMenuResidueFormula
        '
        Me.ToolStripMenuResidueFormula.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CHONToolStripMenuItem, Me.AToolStripMenuItem, Me.R6121400ToolStripMenuItem, Me.N462200ToolStripMenuItem, Me.D453100ToolStripMenuItem, Me.C351110ToolStripMenuItem, Me.E573100ToolStripMenuItem, Me.Q582200ToolStripMenuItem, Me.G231100ToolStripMenuItem, Me.H671300ToolStripMenuItem, Me.I6111100ToolStripMenuItem, Me.L6111100ToolStripMenuItem, Me.K6121200ToolStripMenuItem, Me.M591110ToolStripMenuItem, Me.F991100ToolStripMenuItem, Me.P571100ToolStripMenuItem, Me.S352100ToolStripMenuItem, Me.T472100ToolStripMenuItem, Me.W11101200ToolStripMenuItem, Me.Y992100ToolStripMenuItem, Me.V591100ToolStripMenuItem, Me.U351101ToolStripMenuItem, Me.X351101ToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripTextBox2, Me.O1219320000ToolStripMenuItem, Me.J361500001ToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ToolStripMenuResidueFormula.Name = "ToolStripMenuResidueFormula"
        Me.ToolStripMenuResidueFormula.Size = New System.Drawing.Size(103, 20)
        Me.ToolStripMenuResidueFormula.Text = "Residue Formulas"
        '
        'CHONToolStripMenuItem
        '
        Me.CHONToolStripMenuItem.Name = "CHONToolStripMenuItem"
        Me.CHONToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.CHONToolStripMenuItem.Text = "---  C,H,N,O,S,Se,78Se,80Se,P"
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AToolStripMenuItem.Text = "A  3,5,1,1,0,0,0,0"
        '
        'R6121400ToolStripMenuItem
        '
        Me.R6121400ToolStripMenuItem.Name = "R6121400ToolStripMenuItem"
        Me.R6121400ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.R6121400ToolStripMenuItem.Text = "R  6,12,4,1,0,0,0,0"
        '
        'N462200ToolStripMenuItem
        '
        Me.N462200ToolStripMenuItem.Name = "N462200ToolStripMenuItem"
        Me.N462200ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.N462200ToolStripMenuItem.Text = "N  4,6,2,2,0,0,0,0"
        '
        'D453100ToolStripMenuItem
        '
        Me.D453100ToolStripMenuItem.Name = "D453100ToolStripMenuItem"
        Me.D453100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.D453100ToolStripMenuItem.Text = "D  4,5,1,3,0,0,0,0"
        '
        'C351110ToolStripMenuItem
        '
        Me.C351110ToolStripMenuItem.Name = "C351110ToolStripMenuItem"
        Me.C351110ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.C351110ToolStripMenuItem.Text = "C  3,5,1,1,1,0,0,0"
        '
        'E573100ToolStripMenuItem
        '
        Me.E573100ToolStripMenuItem.Name = "E573100ToolStripMenuItem"
        Me.E573100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.E573100ToolStripMenuItem.Text = "E  5,7,1,3,0,0,0,0"
        '
        'Q582200ToolStripMenuItem
        '
        Me.Q582200ToolStripMenuItem.Name = "Q582200ToolStripMenuItem"
        Me.Q582200ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.Q582200ToolStripMenuItem.Text = "Q  5,8,2,2,0,0,0,0"
        '
        'G231100ToolStripMenuItem
        '
        Me.G231100ToolStripMenuItem.Name = "G231100ToolStripMenuItem"
        Me.G231100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.G231100ToolStripMenuItem.Text = "G  2,3,1,1,0,0,0,0"
        '
        'H671300ToolStripMenuItem
        '
        Me.H671300ToolStripMenuItem.Name = "H671300ToolStripMenuItem"
        Me.H671300ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.H671300ToolStripMenuItem.Text = "H  6,7,3,1,0,0,0,0"
        '
        'I6111100ToolStripMenuItem
        '
        Me.I6111100ToolStripMenuItem.Name = "I6111100ToolStripMenuItem"
        Me.I6111100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.I6111100ToolStripMenuItem.Text = "I  6,11,1,1,0,0,0,0"
        '
        'L6111100ToolStripMenuItem
        '
        Me.L6111100ToolStripMenuItem.Name = "L6111100ToolStripMenuItem"
        Me.L6111100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.L6111100ToolStripMenuItem.Text = "L  6,11,1,1,0,0,0,0"
        '
        'K6121200ToolStripMenuItem
        '
        Me.K6121200ToolStripMenuItem.Name = "K6121200ToolStripMenuItem"
        Me.K6121200ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.K6121200ToolStripMenuItem.Text = "K  6,12,2,1,0,0,0,0"
        '
        'M591110ToolStripMenuItem
        '
        Me.M591110ToolStripMenuItem.Name = "M591110ToolStripMenuItem"
        Me.M591110ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.M591110ToolStripMenuItem.Text = "M  5,9,1,1,1,0,0,0"
        '
        'F991100ToolStripMenuItem
        '
        Me.F991100ToolStripMenuItem.Name = "F991100ToolStripMenuItem"
        Me.F991100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.F991100ToolStripMenuItem.Text = "F  9,9,1,1,0,0,0,0"
        '
        'P571100ToolStripMenuItem
        '
        Me.P571100ToolStripMenuItem.Name = "P571100ToolStripMenuItem"
        Me.P571100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.P571100ToolStripMenuItem.Text = "P  5,7,1,1,0,0,0,0"
        '
        'S352100ToolStripMenuItem
        '
        Me.S352100ToolStripMenuItem.Name = "S352100ToolStripMenuItem"
        Me.S352100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.S352100ToolStripMenuItem.Text = "S  3,5,1,2,0,0,0,0"
        '
        'T472100ToolStripMenuItem
        '
        Me.T472100ToolStripMenuItem.Name = "T472100ToolStripMenuItem"
        Me.T472100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.T472100ToolStripMenuItem.Text = "T  4,7,1,2,0,0,0,0"
        '
        'W11101200ToolStripMenuItem
        '
        Me.W11101200ToolStripMenuItem.Name = "W11101200ToolStripMenuItem"
        Me.W11101200ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.W11101200ToolStripMenuItem.Text = "W  11,10,2,1,0,0,0,0"
        '
        'Y992100ToolStripMenuItem
        '
        Me.Y992100ToolStripMenuItem.Name = "Y992100ToolStripMenuItem"
        Me.Y992100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.Y992100ToolStripMenuItem.Text = "Y  9,9,1,2,0,0,0,0"
        '
        'V591100ToolStripMenuItem
        '
        Me.V591100ToolStripMenuItem.Name = "V591100ToolStripMenuItem"
        Me.V591100ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.V591100ToolStripMenuItem.Text = "V  5,9,1,1,0,0,0,0"
        '
        'U351101ToolStripMenuItem
        '
        Me.U351101ToolStripMenuItem.Name = "U351101ToolStripMenuItem"
        Me.U351101ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.U351101ToolStripMenuItem.Text = "U  3,5,1,1,0,1,0,0"
        '
        'X351101ToolStripMenuItem
        '
        Me.X351101ToolStripMenuItem.Name = "X351101ToolStripMenuItem"
        Me.X351101ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.X351101ToolStripMenuItem.Text = "X  3,5,1,1,0,0,1,0"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem4.Text = "Z  3,5,1,1,0,0,0,1"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem5.Text = "*   5,7,1,3,0,1,0,0"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem6.Text = "@  5,7,1,3,0,0,1,0"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem7.Text = "#   5,7,1,3,0,0,0,1"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem8.Text = "$    5,8,2,2,1,0,0,0"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 21)
        Me.ToolStripTextBox2.Text = "^   5,5,1,2,0,0,0,0"
        '
        'O1219320000ToolStripMenuItem
        '
        Me.O1219320000ToolStripMenuItem.Name = "O1219320000ToolStripMenuItem"
        Me.O1219320000ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.O1219320000ToolStripMenuItem.Text = "O   12,19,3,2,0,0,0,0"
        '
        'J361500001ToolStripMenuItem
        '
        Me.J361500001ToolStripMenuItem.Name = "J361500001ToolStripMenuItem"
        Me.J361500001ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.J361500001ToolStripMenuItem.Text = "J   3,6,1,5,0,0,0,0,1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem2.Text = "!   4,8,1,5,0,0,0,0,1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(236, 22)
        Me.ToolStripMenuItem3.Text = "%   9,10,1,5,0,0,0,0,1"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstructionsForUseToolStripMenuItem, Me.AuthorToolStripMenuItem, Me.Version10ToolStripMenuItem, Me.UseOfThisProgramMayBeCitedToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'InstructionsForUseToolStripMenuItem
        '
        Me.InstructionsForUseToolStripMenuItem.Name = "InstructionsForUseToolStripMenuItem"
        Me.InstructionsForUseToolStripMenuItem.Size = New System.Drawing.Size(575, 22)
        Me.InstructionsForUseToolStripMenuItem.Text = "Instructions for Use"
        '
        'AuthorToolStripMenuItem
        '
        Me.AuthorToolStripMenuItem.Name = "AuthorToolStripMenuItem"
        Me.AuthorToolStripMenuItem.Size = New System.Drawing.Size(575, 22)
        Me.AuthorToolStripMenuItem.Text = "Author"
        '
        'Version10ToolStripMenuItem
        '
        Me.Version10ToolStripMenuItem.Name = "Version10ToolStripMenuItem"
        Me.Version10ToolStripMenuItem.Size = New System.Drawing.Size(575, 22)
        Me.Version10ToolStripMenuItem.Text = "PELSALIO Mass and Fragment Calculator   Version 1.1"
        '
        'UseOfThisProgramMayBeCitedToolStripMenuItem
        '
        Me.UseOfThisProgramMayBeCitedToolStripMenuItem.Name = "UseOfThisProgramMayBeCitedToolStripMenuItem"
        Me.UseOfThisProgramMayBeCitedToolStripMenuItem.Size = New System.Drawing.Size(575, 22)
        Me.UseOfThisProgramMayBeCitedToolStripMenuItem.Text = "Use of this program may be acknowledged by citing Protein Expression and Purificat" & _
            "ion 85(2012)94-99"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuResidueCode, Me.ToolStripMenuResidueFormula, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(995, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TemplateMassCalc1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(995, 730)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Chb_Acetylation)
        Me.Controls.Add(Me.RdbMonoisotopicMass)
        Me.Controls.Add(Me.RdbAverageMass)
        Me.Controls.Add(Me.chbRandK)
        Me.Controls.Add(Me.lblBaseResidue)
        Me.Controls.Add(Me.txbUserResidue)
        Me.Controls.Add(Me.lblMass2Add)
        Me.Controls.Add(Me.txbAddMass)
        Me.Controls.Add(Me.chbUserDefinedMass)
        Me.Controls.Add(Me.chkPyroGlutamate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckbAlkCysteine)
        Me.Controls.Add(Me.ckbN15)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnFindMass)
        Me.Controls.Add(Me.lblSequence)
        Me.Controls.Add(Me.txbSequence)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "TemplateMassCalc1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pelsalio Mass and Fragment Calculator  v1.1"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txbSequence As System.Windows.Forms.TextBox
    Friend WithEvents lblSequence As System.Windows.Forms.Label
    Friend WithEvents btnFindMass As System.Windows.Forms.Button
    Friend WithEvents RdbMonoisotopicMass As System.Windows.Forms.RadioButton
    Friend WithEvents RdbAverageMass As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ckbN15 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbAlkCysteine As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkPyroGlutamate As System.Windows.Forms.CheckBox
    Friend WithEvents chbUserDefinedMass As System.Windows.Forms.CheckBox
    Friend WithEvents txbAddMass As System.Windows.Forms.TextBox
    Friend WithEvents lblMass2Add As System.Windows.Forms.Label
    Friend WithEvents lblBaseResidue As System.Windows.Forms.Label
    Friend WithEvents txbUserResidue As System.Windows.Forms.TextBox
    Friend WithEvents txbIons As System.Windows.Forms.TextBox
    Friend WithEvents lblProdIonBox As System.Windows.Forms.Label
    Friend WithEvents chbRandK As System.Windows.Forms.CheckBox
    Friend WithEvents Chb_Acetylation As System.Windows.Forms.CheckBox
    Friend WithEvents lblmz2 As System.Windows.Forms.Label
    Friend WithEvents lblmz3 As System.Windows.Forms.Label
    Friend WithEvents lblmz1 As System.Windows.Forms.Label
    Friend WithEvents txbmz2 As System.Windows.Forms.TextBox
    Friend WithEvents txbmz1 As System.Windows.Forms.TextBox
    Friend WithEvents lblOutputMass As System.Windows.Forms.Label
    Friend WithEvents txbMass As System.Windows.Forms.TextBox
    Friend WithEvents txbmz3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkbxNtermEthyl As System.Windows.Forms.CheckBox
    Friend WithEvents rdbC12diethyl As System.Windows.Forms.RadioButton
    Friend WithEvents rdbC13diethyl As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripMenuResidueCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents RArginineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NAsparagineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DAspartateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CCysteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EGlutamateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QGlutamineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GGlycineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HHistidineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IIsoleucineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LLeucineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KLysineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MMethionineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FPhenylalanineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PProlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSerineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TThreonineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WTryptophanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YTyrosineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VValineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents U80SeCysteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X78SeCysteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Carboxymethyl80SeCysteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Carboxymethyl78SeCystToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarboxymethylCysteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarboxymethylCysteineToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarboxymethylCysteineToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PyroglutamateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BUserDefinedResidueMassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OPyrrolysineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JPhosphoSerineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhosphoThreonineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhosphoTyrosineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuResidueFormula As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R6121400ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents N462200ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents D453100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C351110ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents E573100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Q582200ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents G231100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents H671300ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents I6111100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L6111100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents K6121200ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M591110ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents F991100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P571100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents S352100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents T472100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents W11101200ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Y992100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents V591100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents U351101ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X351101ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents O1219320000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents J361500001ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstructionsForUseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuthorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Version10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents UseOfThisProgramMayBeCitedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
