Partial Class Form7
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FrePriorListBox = New System.Windows.Forms.ListBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.RelatednessListBox = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.KinshipRadioButtonNo = New System.Windows.Forms.RadioButton()
        Me.KinshipRadioButtonYes = New System.Windows.Forms.RadioButton()
        Me.SearchMethodListBox = New System.Windows.Forms.ListBox()
        Me.LabelHierarchy = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.HierarchyNo = New System.Windows.Forms.RadioButton()
        Me.HierarchyYes = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.NoLocusAdmix = New System.Windows.Forms.RadioButton()
        Me.YesLocusAdmix = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.KmeansNo = New System.Windows.Forms.RadioButton()
        Me.KMeansYes = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LocusFstNo = New System.Windows.Forms.RadioButton()
        Me.LocusFstYes = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComputeFreqNo = New System.Windows.Forms.RadioButton()
        Me.ComputeFreqYes = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.MaxKTextBox = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RecessiveNo = New System.Windows.Forms.RadioButton()
        Me.RecessiveYes = New System.Windows.Forms.RadioButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.HSLamdaTextBox = New System.Windows.Forms.TextBox()
        Me.FreqDistListBox = New System.Windows.Forms.ListBox()
        Me.ModelListBox = New System.Windows.Forms.ListBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.NPopTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NLociTextBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NAlleleTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.FSLamdaTextBox = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SelfTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NullAlleleTextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DropoutTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SeedTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PrjTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ReplicateTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MinKTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ScalingTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.AdmixFstLoad = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PopDataNo = New System.Windows.Forms.RadioButton()
        Me.PopDataYes = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AdmixPopFlagFre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AdmixFre = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ABCDTextBox = New System.Windows.Forms.TextBox()
        Me.ABACTextBox = New System.Windows.Forms.TextBox()
        Me.AABCTextBox = New System.Windows.Forms.TextBox()
        Me.AAABTextBox = New System.Windows.Forms.TextBox()
        Me.AABBTextBox = New System.Windows.Forms.TextBox()
        Me.AAAATextBox = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ABABTextBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.HybridFstLoad = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.HybridPopDataNo = New System.Windows.Forms.RadioButton()
        Me.HybridPopDataYes = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.HybridPopFlagFre = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.LoadNe = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.NumSimPop = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.MigPopFlag = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckButton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1059, 485)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FrePriorListBox)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.RelatednessListBox)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.SearchMethodListBox)
        Me.TabPage1.Controls.Add(Me.LabelHierarchy)
        Me.TabPage1.Controls.Add(Me.Panel11)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.MaxKTextBox)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.HSLamdaTextBox)
        Me.TabPage1.Controls.Add(Me.FreqDistListBox)
        Me.TabPage1.Controls.Add(Me.ModelListBox)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.NPopTextBox)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.NLociTextBox)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.NAlleleTextBox)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.FSLamdaTextBox)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.SelfTextBox)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.NullAlleleTextBox)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.DropoutTextBox)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.SeedTextBox)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.PrjTextBox)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.ReplicateTextBox)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.MinKTextBox)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.ScalingTextBox)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage1.Size = New System.Drawing.Size(1051, 452)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Parameters"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FrePriorListBox
        '
        Me.FrePriorListBox.FormattingEnabled = True
        Me.FrePriorListBox.Items.AddRange(New Object() {"Undefined", "Equal", "Unequal"})
        Me.FrePriorListBox.Location = New System.Drawing.Point(365, 386)
        Me.FrePriorListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.FrePriorListBox.Name = "FrePriorListBox"
        Me.FrePriorListBox.Size = New System.Drawing.Size(162, 24)
        Me.FrePriorListBox.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.FrePriorListBox, "Allele frequency prior")
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(531, 388)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 20)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "Frequency Prior"
        Me.ToolTip1.SetToolTip(Me.Label44, "Allele frequency prior")
        '
        'RelatednessListBox
        '
        Me.RelatednessListBox.FormattingEnabled = True
        Me.RelatednessListBox.Items.AddRange(New Object() {"None", "Wang", "LynchRitland"})
        Me.RelatednessListBox.Location = New System.Drawing.Point(365, 339)
        Me.RelatednessListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RelatednessListBox.Name = "RelatednessListBox"
        Me.RelatednessListBox.Size = New System.Drawing.Size(162, 24)
        Me.RelatednessListBox.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.RelatednessListBox, "Estimator for pairwise relatedness")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(531, 341)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 20)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "Relatedness"
        Me.ToolTip1.SetToolTip(Me.Label11, "Estimator for pairwise relatedness")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(876, 388)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 20)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "Infer Kinship"
        Me.ToolTip1.SetToolTip(Me.Label8, "Infer and output pairwise kinship?")
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGreen
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.KinshipRadioButtonNo)
        Me.Panel6.Controls.Add(Me.KinshipRadioButtonYes)
        Me.Panel6.Location = New System.Drawing.Point(710, 383)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(163, 31)
        Me.Panel6.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.Panel6, "Compute and output locus specific admixture estimates?")
        '
        'KinshipRadioButtonNo
        '
        Me.KinshipRadioButtonNo.AutoSize = True
        Me.KinshipRadioButtonNo.Checked = True
        Me.KinshipRadioButtonNo.Location = New System.Drawing.Point(102, 2)
        Me.KinshipRadioButtonNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.KinshipRadioButtonNo.Name = "KinshipRadioButtonNo"
        Me.KinshipRadioButtonNo.Size = New System.Drawing.Size(54, 24)
        Me.KinshipRadioButtonNo.TabIndex = 60
        Me.KinshipRadioButtonNo.TabStop = True
        Me.KinshipRadioButtonNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.KinshipRadioButtonNo, "Not infering kinship")
        Me.KinshipRadioButtonNo.UseVisualStyleBackColor = True
        '
        'KinshipRadioButtonYes
        '
        Me.KinshipRadioButtonYes.AutoSize = True
        Me.KinshipRadioButtonYes.Location = New System.Drawing.Point(3, 2)
        Me.KinshipRadioButtonYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.KinshipRadioButtonYes.Name = "KinshipRadioButtonYes"
        Me.KinshipRadioButtonYes.Size = New System.Drawing.Size(62, 24)
        Me.KinshipRadioButtonYes.TabIndex = 59
        Me.KinshipRadioButtonYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.KinshipRadioButtonYes, "To infer pairwise kinship")
        Me.KinshipRadioButtonYes.UseVisualStyleBackColor = True
        '
        'SearchMethodListBox
        '
        Me.SearchMethodListBox.FormattingEnabled = True
        Me.SearchMethodListBox.Items.AddRange(New Object() {"Assign Prob", "Relatedness"})
        Me.SearchMethodListBox.Location = New System.Drawing.Point(366, 290)
        Me.SearchMethodListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SearchMethodListBox.Name = "SearchMethodListBox"
        Me.SearchMethodListBox.Size = New System.Drawing.Size(162, 24)
        Me.SearchMethodListBox.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.SearchMethodListBox, "Clustering search method, by assign prob. or relatedness")
        '
        'LabelHierarchy
        '
        Me.LabelHierarchy.AutoSize = True
        Me.LabelHierarchy.ForeColor = System.Drawing.Color.Blue
        Me.LabelHierarchy.Location = New System.Drawing.Point(196, 63)
        Me.LabelHierarchy.Name = "LabelHierarchy"
        Me.LabelHierarchy.Size = New System.Drawing.Size(76, 20)
        Me.LabelHierarchy.TabIndex = 76
        Me.LabelHierarchy.Text = "Hierarchy"
        Me.ToolTip1.SetToolTip(Me.LabelHierarchy, "Hierarchical Structure to be simulated?")
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightGreen
        Me.Panel11.Controls.Add(Me.HierarchyNo)
        Me.Panel11.Controls.Add(Me.HierarchyYes)
        Me.Panel11.Location = New System.Drawing.Point(30, 60)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(162, 28)
        Me.Panel11.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.Panel11, "Hierarchical Structure to be simulated?")
        '
        'HierarchyNo
        '
        Me.HierarchyNo.AutoSize = True
        Me.HierarchyNo.Checked = True
        Me.HierarchyNo.Location = New System.Drawing.Point(105, 2)
        Me.HierarchyNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.HierarchyNo.Name = "HierarchyNo"
        Me.HierarchyNo.Size = New System.Drawing.Size(54, 24)
        Me.HierarchyNo.TabIndex = 60
        Me.HierarchyNo.TabStop = True
        Me.HierarchyNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.HierarchyNo, "NO hierarchical population structure")
        Me.HierarchyNo.UseVisualStyleBackColor = True
        '
        'HierarchyYes
        '
        Me.HierarchyYes.AutoSize = True
        Me.HierarchyYes.Location = New System.Drawing.Point(5, 2)
        Me.HierarchyYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.HierarchyYes.Name = "HierarchyYes"
        Me.HierarchyYes.Size = New System.Drawing.Size(62, 24)
        Me.HierarchyYes.TabIndex = 59
        Me.HierarchyYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.HierarchyYes, "Hierarchical population structure")
        Me.HierarchyYes.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(876, 335)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(164, 20)
        Me.Label43.TabIndex = 69
        Me.Label43.Text = "Infer Locus Admixture"
        Me.ToolTip1.SetToolTip(Me.Label43, "Compute and output locus specific admixture estimates?")
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightGreen
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.NoLocusAdmix)
        Me.Panel10.Controls.Add(Me.YesLocusAdmix)
        Me.Panel10.Location = New System.Drawing.Point(710, 330)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(163, 31)
        Me.Panel10.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.Panel10, "Compute and output locus specific admixture estimates?")
        '
        'NoLocusAdmix
        '
        Me.NoLocusAdmix.AutoSize = True
        Me.NoLocusAdmix.Checked = True
        Me.NoLocusAdmix.Location = New System.Drawing.Point(102, 2)
        Me.NoLocusAdmix.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.NoLocusAdmix.Name = "NoLocusAdmix"
        Me.NoLocusAdmix.Size = New System.Drawing.Size(54, 24)
        Me.NoLocusAdmix.TabIndex = 60
        Me.NoLocusAdmix.TabStop = True
        Me.NoLocusAdmix.Text = "No"
        Me.ToolTip1.SetToolTip(Me.NoLocusAdmix, "Do not compute and output individual admixture for each locus")
        Me.NoLocusAdmix.UseVisualStyleBackColor = True
        '
        'YesLocusAdmix
        '
        Me.YesLocusAdmix.AutoSize = True
        Me.YesLocusAdmix.Location = New System.Drawing.Point(3, 2)
        Me.YesLocusAdmix.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.YesLocusAdmix.Name = "YesLocusAdmix"
        Me.YesLocusAdmix.Size = New System.Drawing.Size(62, 24)
        Me.YesLocusAdmix.TabIndex = 59
        Me.YesLocusAdmix.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.YesLocusAdmix, "Compute and output individual admixture for each locus")
        Me.YesLocusAdmix.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(878, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 20)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "K-means Clustering"
        Me.ToolTip1.SetToolTip(Me.Label4, "Use K-means method for clustering analysis as well?")
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGreen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.KmeansNo)
        Me.Panel4.Controls.Add(Me.KMeansYes)
        Me.Panel4.Location = New System.Drawing.Point(710, 277)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(162, 31)
        Me.Panel4.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.Panel4, "Use K-means model for clustering analysis as well?")
        '
        'KmeansNo
        '
        Me.KmeansNo.AutoSize = True
        Me.KmeansNo.Checked = True
        Me.KmeansNo.Location = New System.Drawing.Point(102, 3)
        Me.KmeansNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.KmeansNo.Name = "KmeansNo"
        Me.KmeansNo.Size = New System.Drawing.Size(54, 24)
        Me.KmeansNo.TabIndex = 60
        Me.KmeansNo.TabStop = True
        Me.KmeansNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.KmeansNo, "NO additional clustering analysis by K-means method")
        Me.KmeansNo.UseVisualStyleBackColor = True
        '
        'KMeansYes
        '
        Me.KMeansYes.AutoSize = True
        Me.KMeansYes.Location = New System.Drawing.Point(3, 2)
        Me.KMeansYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.KMeansYes.Name = "KMeansYes"
        Me.KMeansYes.Size = New System.Drawing.Size(62, 24)
        Me.KMeansYes.TabIndex = 59
        Me.KMeansYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.KMeansYes, "Additional clustering analysis by K-means method")
        Me.KMeansYes.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(878, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 20)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Compute Locus Fst"
        Me.ToolTip1.SetToolTip(Me.Label3, "Compute and output locus specific Fst-Fis values in analysis?")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGreen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LocusFstNo)
        Me.Panel3.Controls.Add(Me.LocusFstYes)
        Me.Panel3.Location = New System.Drawing.Point(711, 226)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(162, 31)
        Me.Panel3.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.Panel3, "Compute and output locus specific Fst-Fis values in analysis?")
        '
        'LocusFstNo
        '
        Me.LocusFstNo.AutoSize = True
        Me.LocusFstNo.Checked = True
        Me.LocusFstNo.Location = New System.Drawing.Point(102, 2)
        Me.LocusFstNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.LocusFstNo.Name = "LocusFstNo"
        Me.LocusFstNo.Size = New System.Drawing.Size(54, 24)
        Me.LocusFstNo.TabIndex = 60
        Me.LocusFstNo.TabStop = True
        Me.LocusFstNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.LocusFstNo, "Do not compute and output F statistics for each locus of each inferred population")
        Me.LocusFstNo.UseVisualStyleBackColor = True
        '
        'LocusFstYes
        '
        Me.LocusFstYes.AutoSize = True
        Me.LocusFstYes.Location = New System.Drawing.Point(3, 2)
        Me.LocusFstYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.LocusFstYes.Name = "LocusFstYes"
        Me.LocusFstYes.Size = New System.Drawing.Size(62, 24)
        Me.LocusFstYes.TabIndex = 59
        Me.LocusFstYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.LocusFstYes, "Compute and output F statistics for each locus of each inferred population")
        Me.LocusFstYes.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(876, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Compute Allele Freq"
        Me.ToolTip1.SetToolTip(Me.Label2, "Compute and output allele frequency estimates in analysis?")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ComputeFreqNo)
        Me.Panel2.Controls.Add(Me.ComputeFreqYes)
        Me.Panel2.Location = New System.Drawing.Point(711, 174)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(162, 31)
        Me.Panel2.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.Panel2, "Compute and output allele frequency estimates in analysis?")
        '
        'ComputeFreqNo
        '
        Me.ComputeFreqNo.AutoSize = True
        Me.ComputeFreqNo.Checked = True
        Me.ComputeFreqNo.Location = New System.Drawing.Point(102, 2)
        Me.ComputeFreqNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ComputeFreqNo.Name = "ComputeFreqNo"
        Me.ComputeFreqNo.Size = New System.Drawing.Size(54, 24)
        Me.ComputeFreqNo.TabIndex = 60
        Me.ComputeFreqNo.TabStop = True
        Me.ComputeFreqNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.ComputeFreqNo, "Do not compute and output allele frequency of each inferred population")
        Me.ComputeFreqNo.UseVisualStyleBackColor = True
        '
        'ComputeFreqYes
        '
        Me.ComputeFreqYes.AutoSize = True
        Me.ComputeFreqYes.Location = New System.Drawing.Point(3, 2)
        Me.ComputeFreqYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ComputeFreqYes.Name = "ComputeFreqYes"
        Me.ComputeFreqYes.Size = New System.Drawing.Size(62, 24)
        Me.ComputeFreqYes.TabIndex = 59
        Me.ComputeFreqYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.ComputeFreqYes, "Compute and output allele frequency of each inferred population")
        Me.ComputeFreqYes.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(532, 202)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 20)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "Max K"
        Me.ToolTip1.SetToolTip(Me.Label29, "Upper bound of K value  in data analysis")
        '
        'MaxKTextBox
        '
        Me.MaxKTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.MaxKTextBox.Location = New System.Drawing.Point(366, 198)
        Me.MaxKTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxKTextBox.Name = "MaxKTextBox"
        Me.MaxKTextBox.Size = New System.Drawing.Size(162, 26)
        Me.MaxKTextBox.TabIndex = 60
        Me.MaxKTextBox.Text = "2"
        Me.ToolTip1.SetToolTip(Me.MaxKTextBox, "Upper bound of K value  in data analysis")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(876, 131)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(135, 20)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = "Recessive Marker"
        Me.ToolTip1.SetToolTip(Me.Label28, "Simulate recessive markers?")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RecessiveNo)
        Me.Panel1.Controls.Add(Me.RecessiveYes)
        Me.Panel1.Location = New System.Drawing.Point(710, 125)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(163, 31)
        Me.Panel1.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.Panel1, "Simulate recessive markers?")
        '
        'RecessiveNo
        '
        Me.RecessiveNo.AutoSize = True
        Me.RecessiveNo.Checked = True
        Me.RecessiveNo.Location = New System.Drawing.Point(102, 2)
        Me.RecessiveNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RecessiveNo.Name = "RecessiveNo"
        Me.RecessiveNo.Size = New System.Drawing.Size(54, 24)
        Me.RecessiveNo.TabIndex = 60
        Me.RecessiveNo.TabStop = True
        Me.RecessiveNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.RecessiveNo, "Codominant marker")
        Me.RecessiveNo.UseVisualStyleBackColor = True
        '
        'RecessiveYes
        '
        Me.RecessiveYes.AutoSize = True
        Me.RecessiveYes.Location = New System.Drawing.Point(3, 2)
        Me.RecessiveYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RecessiveYes.Name = "RecessiveYes"
        Me.RecessiveYes.Size = New System.Drawing.Size(62, 24)
        Me.RecessiveYes.TabIndex = 59
        Me.RecessiveYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.RecessiveYes, "Recessive Marker")
        Me.RecessiveYes.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(196, 340)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(125, 20)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "HS - Family Size"
        Me.ToolTip1.SetToolTip(Me.Label27, "Mean HS family size (in Poisson distribution) assumed in simulation. 0 for no HS")
        '
        'HSLamdaTextBox
        '
        Me.HSLamdaTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.HSLamdaTextBox.Location = New System.Drawing.Point(30, 339)
        Me.HSLamdaTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HSLamdaTextBox.Name = "HSLamdaTextBox"
        Me.HSLamdaTextBox.Size = New System.Drawing.Size(162, 26)
        Me.HSLamdaTextBox.TabIndex = 56
        Me.HSLamdaTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.HSLamdaTextBox, "Mean HS family size (in Poisson distribution) assumed in simulation. 0 for no HS")
        '
        'FreqDistListBox
        '
        Me.FreqDistListBox.FormattingEnabled = True
        Me.FreqDistListBox.Items.AddRange(New Object() {"Uniform frequency", "Equal frequency", "Triagular frequency", "Skewed frequency", "Highly skewed frequency"})
        Me.FreqDistListBox.Location = New System.Drawing.Point(30, 245)
        Me.FreqDistListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.FreqDistListBox.Name = "FreqDistListBox"
        Me.FreqDistListBox.Size = New System.Drawing.Size(162, 24)
        Me.FreqDistListBox.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.FreqDistListBox, "Allele frequency distribution (in ancestral population) per simulated locus")
        '
        'ModelListBox
        '
        Me.ModelListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelListBox.FormattingEnabled = True
        Me.ModelListBox.Items.AddRange(New Object() {"Admixture", "Hybridization", "Migration", "Admixture(Spatial)"})
        Me.ModelListBox.Location = New System.Drawing.Point(30, 22)
        Me.ModelListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ModelListBox.Name = "ModelListBox"
        Me.ModelListBox.ScrollAlwaysVisible = True
        Me.ModelListBox.Size = New System.Drawing.Size(162, 24)
        Me.ModelListBox.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.ModelListBox, "Model to be used in simulating and analysing data")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(196, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 20)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "# Pops"
        Me.ToolTip1.SetToolTip(Me.Label26, "Number of sampled populations")
        '
        'NPopTextBox
        '
        Me.NPopTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.NPopTextBox.Location = New System.Drawing.Point(30, 105)
        Me.NPopTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NPopTextBox.Name = "NPopTextBox"
        Me.NPopTextBox.Size = New System.Drawing.Size(162, 26)
        Me.NPopTextBox.TabIndex = 52
        Me.NPopTextBox.Text = "2"
        Me.ToolTip1.SetToolTip(Me.NPopTextBox, "Number of sampled populations")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(196, 154)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 20)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "# Loci"
        Me.ToolTip1.SetToolTip(Me.Label25, "Number of simulated loci")
        '
        'NLociTextBox
        '
        Me.NLociTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.NLociTextBox.Location = New System.Drawing.Point(30, 151)
        Me.NLociTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NLociTextBox.Name = "NLociTextBox"
        Me.NLociTextBox.Size = New System.Drawing.Size(162, 26)
        Me.NLociTextBox.TabIndex = 50
        Me.NLociTextBox.Text = "100"
        Me.ToolTip1.SetToolTip(Me.NLociTextBox, "Number of simulated loci")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(196, 203)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 20)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "# Alleles"
        Me.ToolTip1.SetToolTip(Me.Label24, "Number of alleles per simulated locus")
        '
        'NAlleleTextBox
        '
        Me.NAlleleTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.NAlleleTextBox.Location = New System.Drawing.Point(30, 199)
        Me.NAlleleTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NAlleleTextBox.Name = "NAlleleTextBox"
        Me.NAlleleTextBox.Size = New System.Drawing.Size(162, 26)
        Me.NAlleleTextBox.TabIndex = 48
        Me.NAlleleTextBox.Text = "2"
        Me.ToolTip1.SetToolTip(Me.NAlleleTextBox, "Number of alleles per simulated locus")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(196, 248)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 20)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Freq. Distr."
        Me.ToolTip1.SetToolTip(Me.Label23, "Allele frequency distribution (in ancestral population) per simulated locus")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(196, 293)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(123, 20)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "FS - Family Size"
        Me.ToolTip1.SetToolTip(Me.Label22, "Mean FS family size (in Poisson distribution) assumed in simulation. 0 for no FS")
        '
        'FSLamdaTextBox
        '
        Me.FSLamdaTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.FSLamdaTextBox.Location = New System.Drawing.Point(30, 288)
        Me.FSLamdaTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FSLamdaTextBox.Name = "FSLamdaTextBox"
        Me.FSLamdaTextBox.Size = New System.Drawing.Size(162, 26)
        Me.FSLamdaTextBox.TabIndex = 44
        Me.FSLamdaTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.FSLamdaTextBox, "Mean FS family size (in Poisson distribution) assumed in simulation. 0 for no FS")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(878, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 20)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Selfing Rate"
        Me.ToolTip1.SetToolTip(Me.Label21, "Selfing rate assumed in simulation")
        '
        'SelfTextBox
        '
        Me.SelfTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SelfTextBox.Location = New System.Drawing.Point(711, 75)
        Me.SelfTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SelfTextBox.Name = "SelfTextBox"
        Me.SelfTextBox.Size = New System.Drawing.Size(162, 26)
        Me.SelfTextBox.TabIndex = 42
        Me.SelfTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.SelfTextBox, "Selfing rate assumed in simulation")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(876, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(119, 20)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Null-Allele Freq."
        Me.ToolTip1.SetToolTip(Me.Label20, "Null allele frequency per simulated locus (#alleles per locus must be > 2)")
        '
        'NullAlleleTextBox
        '
        Me.NullAlleleTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.NullAlleleTextBox.Location = New System.Drawing.Point(710, 25)
        Me.NullAlleleTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NullAlleleTextBox.Name = "NullAlleleTextBox"
        Me.NullAlleleTextBox.Size = New System.Drawing.Size(162, 26)
        Me.NullAlleleTextBox.TabIndex = 40
        Me.NullAlleleTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.NullAlleleTextBox, "Null allele frequency per simulated locus (#alleles per locus must be > 2)")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(196, 388)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 20)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Dropout Rate"
        Me.ToolTip1.SetToolTip(Me.Label19, "Allelic dropout rate per locus in simulation")
        '
        'DropoutTextBox
        '
        Me.DropoutTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.DropoutTextBox.Location = New System.Drawing.Point(30, 384)
        Me.DropoutTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DropoutTextBox.Name = "DropoutTextBox"
        Me.DropoutTextBox.Size = New System.Drawing.Size(162, 26)
        Me.DropoutTextBox.TabIndex = 38
        Me.DropoutTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.DropoutTextBox, "Allelic dropout rate per locus in simulation")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(531, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 20)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Random Seed"
        Me.ToolTip1.SetToolTip(Me.Label18, "Random number seed (Integer)")
        '
        'SeedTextBox
        '
        Me.SeedTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.SeedTextBox.Location = New System.Drawing.Point(368, 24)
        Me.SeedTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SeedTextBox.Name = "SeedTextBox"
        Me.SeedTextBox.Size = New System.Drawing.Size(160, 26)
        Me.SeedTextBox.TabIndex = 36
        Me.SeedTextBox.Text = "12345"
        Me.ToolTip1.SetToolTip(Me.SeedTextBox, "Random number seed (Integer)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(533, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 20)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Project Path-Name"
        Me.ToolTip1.SetToolTip(Me.Label17, "Path and Name of the project (format = path\name). If no path is provied, PopClus" &
        "ter program path will be used.")
        Me.Label17.UseMnemonic = False
        '
        'PrjTextBox
        '
        Me.PrjTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.PrjTextBox.Location = New System.Drawing.Point(368, 65)
        Me.PrjTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PrjTextBox.Name = "PrjTextBox"
        Me.PrjTextBox.Size = New System.Drawing.Size(159, 26)
        Me.PrjTextBox.TabIndex = 34
        Me.PrjTextBox.Text = "test"
        Me.ToolTip1.SetToolTip(Me.PrjTextBox, "Path and Name of the project (format = path\name). If no path is provied, PopClus" &
        "ter program path will be used.")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(531, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(125, 20)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Num. Replicates"
        Me.ToolTip1.SetToolTip(Me.Label16, "Number of replicate runs per K value in data analysis")
        '
        'ReplicateTextBox
        '
        Me.ReplicateTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ReplicateTextBox.Location = New System.Drawing.Point(368, 109)
        Me.ReplicateTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ReplicateTextBox.Name = "ReplicateTextBox"
        Me.ReplicateTextBox.Size = New System.Drawing.Size(159, 26)
        Me.ReplicateTextBox.TabIndex = 32
        Me.ReplicateTextBox.Text = "1"
        Me.ToolTip1.SetToolTip(Me.ReplicateTextBox, "Number of replicate runs per K value in data analysis")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(532, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 20)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Min K"
        Me.ToolTip1.SetToolTip(Me.Label15, "Lower bound of K value in data analysis")
        '
        'MinKTextBox
        '
        Me.MinKTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.MinKTextBox.Location = New System.Drawing.Point(368, 153)
        Me.MinKTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinKTextBox.Name = "MinKTextBox"
        Me.MinKTextBox.Size = New System.Drawing.Size(160, 26)
        Me.MinKTextBox.TabIndex = 30
        Me.MinKTextBox.Text = "2"
        Me.ToolTip1.SetToolTip(Me.MinKTextBox, "Lower bound of K value in data analysis")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(533, 247)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 20)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Scaling Strength"
        Me.ToolTip1.SetToolTip(Me.Label14, "Scaling strength (0, 1, 2, 3, 4) in data analysis")
        '
        'ScalingTextBox
        '
        Me.ScalingTextBox.BackColor = System.Drawing.Color.LightGreen
        Me.ScalingTextBox.Location = New System.Drawing.Point(366, 244)
        Me.ScalingTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ScalingTextBox.Name = "ScalingTextBox"
        Me.ScalingTextBox.Size = New System.Drawing.Size(162, 26)
        Me.ScalingTextBox.TabIndex = 28
        Me.ScalingTextBox.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ScalingTextBox, "Scaling strength (0, 1, 2, 3, 4) in data analysis")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(532, 292)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 20)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Search Method"
        Me.ToolTip1.SetToolTip(Me.Label13, "Clustering search method, by assign prob. or relatedness")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(196, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Model"
        Me.ToolTip1.SetToolTip(Me.Label1, "Model to be used in simulating and analysing data")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.AdmixFstLoad)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.AdmixPopFlagFre)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.AdmixFre)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage2.Size = New System.Drawing.Size(1051, 452)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Admixture"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGreen
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(107, 378)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 34)
        Me.Button2.TabIndex = 67
        Me.Button2.Text = "Key in data"
        Me.ToolTip1.SetToolTip(Me.Button2, "Key in sample size (1st column) and Fst (2nd column) for each populations simula" &
        "ted")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(248, 5)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(800, 442)
        Me.DataGridView1.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.DataGridView1, "Sample sizes and Fst values of each sampled population")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(34, 354)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 20)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "Sample Size and Fst"
        Me.ToolTip1.SetToolTip(Me.Label9, "Load file (or key in) for sample size (1st column) and Fst (2nd column) for each" &
        " populations simulated")
        '
        'AdmixFstLoad
        '
        Me.AdmixFstLoad.BackColor = System.Drawing.Color.LightGreen
        Me.AdmixFstLoad.ForeColor = System.Drawing.Color.Blue
        Me.AdmixFstLoad.Location = New System.Drawing.Point(15, 378)
        Me.AdmixFstLoad.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AdmixFstLoad.Name = "AdmixFstLoad"
        Me.AdmixFstLoad.Size = New System.Drawing.Size(86, 34)
        Me.AdmixFstLoad.TabIndex = 64
        Me.AdmixFstLoad.Text = "Load file"
        Me.ToolTip1.SetToolTip(Me.AdmixFstLoad, "Load file for sample size (1st column) and Fst (2nd column) for each populations " &
        "simulated")
        Me.AdmixFstLoad.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(77, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Pop. Data"
        Me.ToolTip1.SetToolTip(Me.Label7, "Population source data available in simulation?")
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGreen
        Me.Panel5.Controls.Add(Me.PopDataNo)
        Me.Panel5.Controls.Add(Me.PopDataYes)
        Me.Panel5.Location = New System.Drawing.Point(35, 156)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(160, 31)
        Me.Panel5.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.Panel5, "Population source data available in simulation?")
        '
        'PopDataNo
        '
        Me.PopDataNo.AutoSize = True
        Me.PopDataNo.Checked = True
        Me.PopDataNo.Location = New System.Drawing.Point(102, 4)
        Me.PopDataNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.PopDataNo.Name = "PopDataNo"
        Me.PopDataNo.Size = New System.Drawing.Size(54, 24)
        Me.PopDataNo.TabIndex = 60
        Me.PopDataNo.TabStop = True
        Me.PopDataNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.PopDataNo, "Population source data unavailable")
        Me.PopDataNo.UseVisualStyleBackColor = True
        '
        'PopDataYes
        '
        Me.PopDataYes.AutoSize = True
        Me.PopDataYes.Location = New System.Drawing.Point(6, 3)
        Me.PopDataYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.PopDataYes.Name = "PopDataYes"
        Me.PopDataYes.Size = New System.Drawing.Size(62, 24)
        Me.PopDataYes.TabIndex = 59
        Me.PopDataYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.PopDataYes, "Population source data available")
        Me.PopDataYes.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(63, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 20)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Pop. Flag Freq."
        Me.ToolTip1.SetToolTip(Me.Label6, "Frequency that population source data are used in analysis")
        '
        'AdmixPopFlagFre
        '
        Me.AdmixPopFlagFre.BackColor = System.Drawing.Color.LightGreen
        Me.AdmixPopFlagFre.Location = New System.Drawing.Point(36, 270)
        Me.AdmixPopFlagFre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AdmixPopFlagFre.Name = "AdmixPopFlagFre"
        Me.AdmixPopFlagFre.ShortcutsEnabled = False
        Me.AdmixPopFlagFre.Size = New System.Drawing.Size(162, 26)
        Me.AdmixPopFlagFre.TabIndex = 54
        Me.AdmixPopFlagFre.Text = "0.0"
        Me.ToolTip1.SetToolTip(Me.AdmixPopFlagFre, "Frequency that population source data are used in analysis")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(57, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Admix Parameter"
        Me.ToolTip1.SetToolTip(Me.Label5, "Spatial model, maximum Q value (Q11); Non-spatial model, determining both admixtu" &
        "re frequency and admixture extent in simulation")
        '
        'AdmixFre
        '
        Me.AdmixFre.BackColor = System.Drawing.Color.LightGreen
        Me.AdmixFre.Location = New System.Drawing.Point(37, 65)
        Me.AdmixFre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AdmixFre.Name = "AdmixFre"
        Me.AdmixFre.Size = New System.Drawing.Size(162, 26)
        Me.AdmixFre.TabIndex = 52
        Me.AdmixFre.Text = "0.0"
        Me.ToolTip1.SetToolTip(Me.AdmixFre, "Spatial model, maximum Q value (Q11); Non-spatial model, determining both admixtu" &
        "re frequency and admixture extent in simulation")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.DataGridView2)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.HybridFstLoad)
        Me.TabPage3.Controls.Add(Me.Panel8)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.HybridPopFlagFre)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage3.Size = New System.Drawing.Size(1051, 452)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Hybridization"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightGreen
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(440, 303)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 34)
        Me.Button3.TabIndex = 79
        Me.Button3.Text = "Key in data"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button3, "Key in sample size (1st column) and Fst (2nd column) for each populations simula" &
        "ted")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(58, 35)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(264, 25)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Hybrid Class Frequency"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label38, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ABCDTextBox, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ABACTextBox, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.AABCTextBox, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.AAABTextBox, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.AABBTextBox, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.AAAATextBox, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label32, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ABABTextBox, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(26, 72)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.3!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.3!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(297, 265)
        Me.TableLayoutPanel1.TabIndex = 78
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(151, 222)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(143, 43)
        Me.Label38.TabIndex = 82
        Me.Label38.Text = "ABCD (F4)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label38, "Frequency of simulated 4-population hybrids, such as ABCD")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(151, 185)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(143, 37)
        Me.Label37.TabIndex = 82
        Me.Label37.Text = "ABAC (F3_2)"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label37, "Frequency of simulated 3-population hybrids (F1*F1), such as ABAC")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(151, 148)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(143, 37)
        Me.Label36.TabIndex = 82
        Me.Label36.Text = "AABC (F3_1)"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label36, "Frequency of simulated three-population hybrids (pure-bred * F1), such as AABC")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(151, 111)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(143, 37)
        Me.Label35.TabIndex = 82
        Me.Label35.Text = "AAAB (B1)"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label35, "Frequency of simulated B1 individuals, such as AAAB")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(151, 74)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(143, 37)
        Me.Label34.TabIndex = 82
        Me.Label34.Text = "ABAB (F2)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label34, "Frequency of simulated F2 individuals, such as ABAB")
        '
        'ABCDTextBox
        '
        Me.ABCDTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ABCDTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ABCDTextBox.Location = New System.Drawing.Point(3, 227)
        Me.ABCDTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ABCDTextBox.Name = "ABCDTextBox"
        Me.ABCDTextBox.Size = New System.Drawing.Size(142, 26)
        Me.ABCDTextBox.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.ABCDTextBox, "Frequency of simulated 4-population hybrids, such as ABCD")
        '
        'ABACTextBox
        '
        Me.ABACTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ABACTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ABACTextBox.Location = New System.Drawing.Point(3, 190)
        Me.ABACTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ABACTextBox.Name = "ABACTextBox"
        Me.ABACTextBox.Size = New System.Drawing.Size(142, 26)
        Me.ABACTextBox.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.ABACTextBox, "Frequency of simulated 3-population hybrids (F1*F1), such as ABAC")
        '
        'AABCTextBox
        '
        Me.AABCTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AABCTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AABCTextBox.Location = New System.Drawing.Point(3, 153)
        Me.AABCTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AABCTextBox.Name = "AABCTextBox"
        Me.AABCTextBox.Size = New System.Drawing.Size(142, 26)
        Me.AABCTextBox.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.AABCTextBox, "Frequency of simulated three-population hybrids (pure-bred * F1), such as AABC")
        '
        'AAABTextBox
        '
        Me.AAABTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AAABTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AAABTextBox.Location = New System.Drawing.Point(3, 116)
        Me.AAABTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AAABTextBox.Name = "AAABTextBox"
        Me.AAABTextBox.Size = New System.Drawing.Size(142, 26)
        Me.AAABTextBox.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.AAABTextBox, "Frequency of simulated B1 individuals, such as AAAB")
        '
        'AABBTextBox
        '
        Me.AABBTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AABBTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AABBTextBox.Location = New System.Drawing.Point(3, 42)
        Me.AABBTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AABBTextBox.Name = "AABBTextBox"
        Me.AABBTextBox.Size = New System.Drawing.Size(142, 26)
        Me.AABBTextBox.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.AABBTextBox, "Frequency of simulated F1 individuals, such as AABB")
        '
        'AAAATextBox
        '
        Me.AAAATextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AAAATextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AAAATextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AAAATextBox.Location = New System.Drawing.Point(3, 5)
        Me.AAAATextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AAAATextBox.Name = "AAAATextBox"
        Me.AAAATextBox.Size = New System.Drawing.Size(142, 26)
        Me.AAAATextBox.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.AAAATextBox, "Frequency of simulated pure-bred individuals, such as AAAA")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(151, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(143, 37)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "AAAA (Pure)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label32, "Frequency of simulated pure-bred individuals, such as AAAA")
        '
        'ABABTextBox
        '
        Me.ABABTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ABABTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ABABTextBox.Location = New System.Drawing.Point(3, 79)
        Me.ABABTextBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ABABTextBox.Name = "ABABTextBox"
        Me.ABABTextBox.Size = New System.Drawing.Size(142, 26)
        Me.ABABTextBox.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.ABABTextBox, "Frequency of simulated F2 individuals, such as ABAB")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(151, 37)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(143, 37)
        Me.Label33.TabIndex = 81
        Me.Label33.Text = "AABB (F1)"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label33, "Frequency of simulated F1 individuals, such as AABB")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(404, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Pop. Data"
        Me.ToolTip1.SetToolTip(Me.Label12, "Population source data available in simulation?")
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(566, 5)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView2.RowTemplate.Height = 24
        Me.DataGridView2.Size = New System.Drawing.Size(482, 442)
        Me.DataGridView2.TabIndex = 77
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(370, 280)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 20)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Sample Size and Fst"
        Me.ToolTip1.SetToolTip(Me.Label10, "Load file (or key in) for sample size (1st column) and Fst (2nd column) for each" &
        " populations simulated")
        '
        'HybridFstLoad
        '
        Me.HybridFstLoad.BackColor = System.Drawing.Color.LightGreen
        Me.HybridFstLoad.ForeColor = System.Drawing.Color.Blue
        Me.HybridFstLoad.Location = New System.Drawing.Point(348, 303)
        Me.HybridFstLoad.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HybridFstLoad.Name = "HybridFstLoad"
        Me.HybridFstLoad.Size = New System.Drawing.Size(80, 34)
        Me.HybridFstLoad.TabIndex = 75
        Me.HybridFstLoad.Text = "Load file"
        Me.ToolTip1.SetToolTip(Me.HybridFstLoad, "Load file for sample size (1st column) and Fst (2nd column) for each populations " &
        "simulated")
        Me.HybridFstLoad.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LightGreen
        Me.Panel8.Controls.Add(Me.HybridPopDataNo)
        Me.Panel8.Controls.Add(Me.HybridPopDataYes)
        Me.Panel8.Location = New System.Drawing.Point(366, 69)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(160, 31)
        Me.Panel8.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.Panel8, "Population source data available in simulation?")
        '
        'HybridPopDataNo
        '
        Me.HybridPopDataNo.AutoSize = True
        Me.HybridPopDataNo.Checked = True
        Me.HybridPopDataNo.Location = New System.Drawing.Point(104, 3)
        Me.HybridPopDataNo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.HybridPopDataNo.Name = "HybridPopDataNo"
        Me.HybridPopDataNo.Size = New System.Drawing.Size(54, 24)
        Me.HybridPopDataNo.TabIndex = 60
        Me.HybridPopDataNo.TabStop = True
        Me.HybridPopDataNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.HybridPopDataNo, "Population source data unavailable")
        Me.HybridPopDataNo.UseVisualStyleBackColor = True
        '
        'HybridPopDataYes
        '
        Me.HybridPopDataYes.AutoSize = True
        Me.HybridPopDataYes.Location = New System.Drawing.Point(6, 3)
        Me.HybridPopDataYes.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.HybridPopDataYes.Name = "HybridPopDataYes"
        Me.HybridPopDataYes.Size = New System.Drawing.Size(62, 24)
        Me.HybridPopDataYes.TabIndex = 59
        Me.HybridPopDataYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.HybridPopDataYes, "Population source data available")
        Me.HybridPopDataYes.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(386, 163)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(117, 20)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "Pop. Flag Freq."
        Me.ToolTip1.SetToolTip(Me.Label30, "Frequency that population source data are used in analysis")
        '
        'HybridPopFlagFre
        '
        Me.HybridPopFlagFre.BackColor = System.Drawing.Color.LightGreen
        Me.HybridPopFlagFre.Location = New System.Drawing.Point(363, 188)
        Me.HybridPopFlagFre.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HybridPopFlagFre.Name = "HybridPopFlagFre"
        Me.HybridPopFlagFre.Size = New System.Drawing.Size(162, 26)
        Me.HybridPopFlagFre.TabIndex = 69
        Me.HybridPopFlagFre.Text = "0.0"
        Me.ToolTip1.SetToolTip(Me.HybridPopFlagFre, "Frequency that population source data are used in analysis")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView3)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.LoadNe)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.NumSimPop)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Panel9)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.MigPopFlag)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage4.Size = New System.Drawing.Size(1051, 452)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Migration"
        Me.ToolTip1.SetToolTip(Me.TabPage4, "Sampling before migration?")
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Right
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(252, 5)
        Me.DataGridView3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView3.RowTemplate.Height = 24
        Me.DataGridView3.Size = New System.Drawing.Size(796, 442)
        Me.DataGridView3.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.DataGridView3, "Data for Ne, sample size and migration rates of each simulated population")
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(8, 338)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(238, 20)
        Me.Label42.TabIndex = 80
        Me.Label42.Text = "Ne, Sample Size, Migration Rate"
        Me.ToolTip1.SetToolTip(Me.Label42, "Load file for the effective size (column 1), sample size (column 2) and immigrati" &
        "on rates (columns 3-K+3) of each population simulated")
        '
        'LoadNe
        '
        Me.LoadNe.BackColor = System.Drawing.Color.LightGreen
        Me.LoadNe.ForeColor = System.Drawing.Color.Blue
        Me.LoadNe.Location = New System.Drawing.Point(24, 362)
        Me.LoadNe.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LoadNe.Name = "LoadNe"
        Me.LoadNe.Size = New System.Drawing.Size(162, 34)
        Me.LoadNe.TabIndex = 79
        Me.LoadNe.Text = "Browse..."
        Me.ToolTip1.SetToolTip(Me.LoadNe, "Load file for the effective size (column 1), sample size (column 2) and immigrati" &
        "on rates (columns 3-K+3) of each population simulated")
        Me.LoadNe.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(20, 238)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(180, 20)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "Number Simulated Pops"
        Me.ToolTip1.SetToolTip(Me.Label41, "Total number of populations simulated (>= number of sampled populations)")
        '
        'NumSimPop
        '
        Me.NumSimPop.BackColor = System.Drawing.Color.LightGreen
        Me.NumSimPop.Location = New System.Drawing.Point(24, 262)
        Me.NumSimPop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NumSimPop.Name = "NumSimPop"
        Me.NumSimPop.Size = New System.Drawing.Size(162, 26)
        Me.NumSimPop.TabIndex = 77
        Me.NumSimPop.Text = "2"
        Me.ToolTip1.SetToolTip(Me.NumSimPop, "Total number of populations simulated (>= number of sampled populations)")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(28, 37)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(160, 20)
        Me.Label39.TabIndex = 76
        Me.Label39.Text = "Sampling Before Mig."
        Me.ToolTip1.SetToolTip(Me.Label39, "Sampling before migration in simulation?")
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightGreen
        Me.Panel9.Controls.Add(Me.RadioButton1)
        Me.Panel9.Controls.Add(Me.RadioButton2)
        Me.Panel9.Location = New System.Drawing.Point(27, 62)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(160, 31)
        Me.Panel9.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.Panel9, "Sampling before migration in simulation?")
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(103, 4)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(54, 24)
        Me.RadioButton1.TabIndex = 60
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "No"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(4, 4)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(62, 24)
        Me.RadioButton2.TabIndex = 59
        Me.RadioButton2.Text = "Yes"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(46, 142)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 20)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "Pop. Flag Freq."
        Me.ToolTip1.SetToolTip(Me.Label40, "Frequency that an individual's source population data are used in analysis")
        '
        'MigPopFlag
        '
        Me.MigPopFlag.BackColor = System.Drawing.Color.LightGreen
        Me.MigPopFlag.Location = New System.Drawing.Point(24, 165)
        Me.MigPopFlag.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MigPopFlag.Name = "MigPopFlag"
        Me.MigPopFlag.Size = New System.Drawing.Size(162, 26)
        Me.MigPopFlag.TabIndex = 73
        Me.MigPopFlag.Text = "0.0"
        Me.ToolTip1.SetToolTip(Me.MigPopFlag, "Frequency that an individual's source population data are used in analysis")
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckButton)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TabPage5.Size = New System.Drawing.Size(1051, 452)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "SimuData"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckButton
        '
        Me.CheckButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckButton.ForeColor = System.Drawing.Color.Blue
        Me.CheckButton.Location = New System.Drawing.Point(402, 128)
        Me.CheckButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckButton.Name = "CheckButton"
        Me.CheckButton.Size = New System.Drawing.Size(228, 37)
        Me.CheckButton.TabIndex = 67
        Me.CheckButton.Text = "Check and Save Input"
        Me.ToolTip1.SetToolTip(Me.CheckButton, "Check and save the inputs in the previous 2 pages")
        Me.CheckButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(402, 235)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(232, 43)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "Simulate Genotype Data"
        Me.ToolTip1.SetToolTip(Me.Button1, "Use the input parameters to simulate genotype data")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1059, 485)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "Form7"
        Me.Text = "Form7"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
