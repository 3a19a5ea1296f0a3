<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form
    Public Event Exited As EventHandler
    Dim WithEvents myProcess As Process
    Dim myProcessRunning As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentProjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Project6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VCF2Dat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ped2DatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartRunningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopRunningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripRunTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrrtLogLikelihhodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtLogLikelihoodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllAboveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripRunTimeAdmix = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToleranceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndivAdmixMeanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FstToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndivAdmixSDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllAboveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenotypeDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssignmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphSortedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XYPieChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogLKScatterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocusFstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocusFisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClusterFStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopulationFstToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleleFrequencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleleFreTabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HybridClassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mean012ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mean12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MigrationRatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeatmapToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoAssignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeatMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatednessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeatMapToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KinShipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeatmapToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocusAdmixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SimulatedTrueAdmixtureToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarChartToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulatedTruePedigreeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.STRUCTUREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADMIXTUREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarChartToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SNMFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarChartToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutPopClusterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectToolStripMenuItem, Me.RunToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ViewResultsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProjectToolStripMenuItem
        '
        Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.OpenProjectToolStripMenuItem, Me.RecentProjectsToolStripMenuItem, Me.CloseProjectToolStripMenuItem, Me.SimulationParametersToolStripMenuItem, Me.VCF2Dat, Me.ExitToolStripMenuItem})
        Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
        Me.ProjectToolStripMenuItem.Text = "&Project"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "&New project..."
        '
        'OpenProjectToolStripMenuItem
        '
        Me.OpenProjectToolStripMenuItem.Name = "OpenProjectToolStripMenuItem"
        Me.OpenProjectToolStripMenuItem.Text = "&Open project..."
        '
        'RecentProjectsToolStripMenuItem
        '
        Me.RecentProjectsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Project1ToolStripMenuItem, Me.Project2ToolStripMenuItem, Me.Project3ToolStripMenuItem, Me.Project4ToolStripMenuItem, Me.Project5ToolStripMenuItem, Me.Project6ToolStripMenuItem})
        Me.RecentProjectsToolStripMenuItem.Name = "RecentProjectsToolStripMenuItem"
        Me.RecentProjectsToolStripMenuItem.Text = "&Recent projects"
        '
        'Project1ToolStripMenuItem
        '
        Me.Project1ToolStripMenuItem.Name = "Project1ToolStripMenuItem"
        Me.Project1ToolStripMenuItem.Text = "Project1"
        '
        'Project2ToolStripMenuItem
        '
        Me.Project2ToolStripMenuItem.Name = "Project2ToolStripMenuItem"
        Me.Project2ToolStripMenuItem.Text = "Project2"
        '
        'Project3ToolStripMenuItem
        '
        Me.Project3ToolStripMenuItem.Name = "Project3ToolStripMenuItem"
        Me.Project3ToolStripMenuItem.Text = "Project3"
        '
        'Project4ToolStripMenuItem
        '
        Me.Project4ToolStripMenuItem.Name = "Project4ToolStripMenuItem"
        Me.Project4ToolStripMenuItem.Text = "Project4"
        '
        'Project5ToolStripMenuItem
        '
        Me.Project5ToolStripMenuItem.Name = "Project5ToolStripMenuItem"
        Me.Project5ToolStripMenuItem.Text = "Project5"
        '
        'Project6ToolStripMenuItem
        '
        Me.Project6ToolStripMenuItem.Name = "Project6ToolStripMenuItem"
        Me.Project6ToolStripMenuItem.Text = "Project6"
        '
        'CloseProjectToolStripMenuItem
        '
        Me.CloseProjectToolStripMenuItem.Name = "CloseProjectToolStripMenuItem"
        Me.CloseProjectToolStripMenuItem.Text = "&Close project"
        '
        'SimulationParametersToolStripMenuItem
        '
        Me.SimulationParametersToolStripMenuItem.Name = "SimulationParametersToolStripMenuItem"
        Me.SimulationParametersToolStripMenuItem.Text = "&Simulation parameters..."
        '
        'VCF2Dat
        '
        Me.VCF2Dat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConvertToolStripMenuItem, Me.Ped2DatToolStripMenuItem})
        Me.VCF2Dat.Name = "VCF2Dat"
        Me.VCF2Dat.Text = "Convert to &Dat"
        '
        'ConvertToolStripMenuItem
        '
        Me.ConvertToolStripMenuItem.Name = "ConvertToolStripMenuItem"
        Me.ConvertToolStripMenuItem.Text = "&VCF file..."
        '
        'Ped2DatToolStripMenuItem
        '
        Me.Ped2DatToolStripMenuItem.Name = "Ped2DatToolStripMenuItem"
        Me.Ped2DatToolStripMenuItem.Text = "&PED file..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'RunToolStripMenuItem
        '
        Me.RunToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartRunningToolStripMenuItem, Me.StopRunningToolStripMenuItem, Me.ToolStripRunTime, Me.ToolStripRunTimeAdmix})
        Me.RunToolStripMenuItem.Name = "RunToolStripMenuItem"
        Me.RunToolStripMenuItem.Text = "&Run"
        '
        'StartRunningToolStripMenuItem
        '
        Me.StartRunningToolStripMenuItem.Name = "StartRunningToolStripMenuItem"
        Me.StartRunningToolStripMenuItem.Text = "&Start running"
        '
        'StopRunningToolStripMenuItem
        '
        Me.StopRunningToolStripMenuItem.Name = "StopRunningToolStripMenuItem"
        Me.StopRunningToolStripMenuItem.Text = "S&top running"
        Me.StopRunningToolStripMenuItem.Enabled = False
        '
        'ToolStripRunTime
        '
        Me.ToolStripRunTime.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoveRateToolStripMenuItem, Me.CrrtLogLikelihhodToolStripMenuItem, Me.BtLogLikelihoodToolStripMenuItem, Me.FstToolStripMenuItem, Me.FisToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.AllAboveToolStripMenuItem})
        Me.ToolStripRunTime.Name = "ToolStripRunTime"
        Me.ToolStripRunTime.Text = "Run-time &plots"
        '
        'MoveRateToolStripMenuItem
        '
        Me.MoveRateToolStripMenuItem.Name = "MoveRateToolStripMenuItem"
        Me.MoveRateToolStripMenuItem.Text = "Move rate"
        '
        'CrrtLogLikelihhodToolStripMenuItem
        '
        Me.CrrtLogLikelihhodToolStripMenuItem.Name = "CrrtLogLikelihhodToolStripMenuItem"
        Me.CrrtLogLikelihhodToolStripMenuItem.Text = "Current LogL"
        '
        'BtLogLikelihoodToolStripMenuItem
        '
        Me.BtLogLikelihoodToolStripMenuItem.Name = "BtLogLikelihoodToolStripMenuItem"
        Me.BtLogLikelihoodToolStripMenuItem.Text = "Best LogL"
        '
        'FstToolStripMenuItem
        '
        Me.FstToolStripMenuItem.Name = "FstToolStripMenuItem"
        Me.FstToolStripMenuItem.Text = "Fst"
        '
        'FisToolStripMenuItem
        '
        Me.FisToolStripMenuItem.Name = "FisToolStripMenuItem"
        Me.FisToolStripMenuItem.Text = "Fis"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Fit"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Clusters"
        '
        'AllAboveToolStripMenuItem
        '
        Me.AllAboveToolStripMenuItem.Name = "AllAboveToolStripMenuItem"
        Me.AllAboveToolStripMenuItem.Text = "All above"
        '
        'ToolStripRunTimeAdmix
        '
        Me.ToolStripRunTimeAdmix.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToleranceToolStripMenuItem, Me.IndivAdmixMeanToolStripMenuItem, Me.FstToolStripMenuItem1, Me.PopQToolStripMenuItem, Me.IndivAdmixSDToolStripMenuItem, Me.AllAboveToolStripMenuItem1})
        Me.ToolStripRunTimeAdmix.Name = "ToolStripRunTimeAdmix"
        Me.ToolStripRunTimeAdmix.Text = "Run-time &admixture"
        '
        'ToleranceToolStripMenuItem
        '
        Me.ToleranceToolStripMenuItem.Name = "ToleranceToolStripMenuItem"
        Me.ToleranceToolStripMenuItem.Text = "Tolerance"
        '
        'IndivAdmixMeanToolStripMenuItem
        '
        Me.IndivAdmixMeanToolStripMenuItem.Name = "IndivAdmixMeanToolStripMenuItem"
        Me.IndivAdmixMeanToolStripMenuItem.Text = "Indiv admix mean"
        '
        'FstToolStripMenuItem1
        '
        Me.FstToolStripMenuItem1.Name = "FstToolStripMenuItem1"
        Me.FstToolStripMenuItem1.Text = "Fst"
        '
        'PopQToolStripMenuItem
        '
        Me.PopQToolStripMenuItem.Name = "PopQToolStripMenuItem"
        Me.PopQToolStripMenuItem.Text = "Pop Q"
        '
        'IndivAdmixSDToolStripMenuItem
        '
        Me.IndivAdmixSDToolStripMenuItem.Name = "IndivAdmixSDToolStripMenuItem"
        Me.IndivAdmixSDToolStripMenuItem.Text = "Indiv admix SD"
        '
        'AllAboveToolStripMenuItem1
        '
        Me.AllAboveToolStripMenuItem1.Name = "AllAboveToolStripMenuItem1"
        Me.AllAboveToolStripMenuItem1.Text = "All above"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenotypeDataToolStripMenuItem, Me.ProjectSettingToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Text = "&View"
        Me.ViewToolStripMenuItem.Enabled = False
        '
        'GenotypeDataToolStripMenuItem
        '
        Me.GenotypeDataToolStripMenuItem.Name = "GenotypeDataToolStripMenuItem"
        Me.GenotypeDataToolStripMenuItem.Text = "&Genotype data"
        '
        'ProjectSettingToolStripMenuItem
        '
        Me.ProjectSettingToolStripMenuItem.Name = "ProjectSettingToolStripMenuItem"
        Me.ProjectSettingToolStripMenuItem.Text = "&Project setting"
        '
        'ViewResultsToolStripMenuItem
        '
        Me.ViewResultsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllResultsToolStripMenuItem, Me.AssignmentsToolStripMenuItem, Me.ToolStripMenuItem5, Me.FStatisticsToolStripMenuItem, Me.AlleleFrequencyToolStripMenuItem, Me.HybridClassesToolStripMenuItem, Me.MigrationRatesToolStripMenuItem, Me.CoAssignToolStripMenuItem, Me.RelatednessToolStripMenuItem, Me.KinShipToolStripMenuItem, Me.LocusAdmixToolStripMenuItem, Me.ToolStripSeparator2, Me.SimulatedTrueAdmixtureToolStripMenuItem1, Me.SimulatedTruePedigreeToolStripMenuItem1, Me.ToolStripSeparator1, Me.STRUCTUREToolStripMenuItem, Me.ADMIXTUREToolStripMenuItem, Me.SNMFToolStripMenuItem})
        Me.ViewResultsToolStripMenuItem.Name = "ViewResultsToolStripMenuItem"
        Me.ViewResultsToolStripMenuItem.Text = "View r&esults"
        Me.ViewResultsToolStripMenuItem.Enabled = False
        '
        'AllResultsToolStripMenuItem
        '
        Me.AllResultsToolStripMenuItem.Name = "AllResultsToolStripMenuItem"
        Me.AllResultsToolStripMenuItem.Text = "&All results"
        '
        'AssignmentsToolStripMenuItem
        '
        Me.AssignmentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem, Me.GraphToolStripMenuItem, Me.GraphSortedToolStripMenuItem, Me.XYPieChartToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem7})
        Me.AssignmentsToolStripMenuItem.Name = "AssignmentsToolStripMenuItem"
        Me.AssignmentsToolStripMenuItem.Text = "A&ssignments"
        '
        'TableToolStripMenuItem
        '
        Me.TableToolStripMenuItem.Name = "TableToolStripMenuItem"
        Me.TableToolStripMenuItem.Text = "Table"
        '
        'GraphToolStripMenuItem
        '
        Me.GraphToolStripMenuItem.Name = "GraphToolStripMenuItem"
        Me.GraphToolStripMenuItem.Text = "Graph"
        '
        'GraphSortedToolStripMenuItem
        '
        Me.GraphSortedToolStripMenuItem.Name = "GraphSortedToolStripMenuItem"
        Me.GraphSortedToolStripMenuItem.Text = "Graph sorted"
        '
        'XYPieChartToolStripMenuItem
        '
        Me.XYPieChartToolStripMenuItem.Name = "XYPieChartToolStripMenuItem"
        Me.XYPieChartToolStripMenuItem.Text = "XY pie chart"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Population pie chart"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "Subsample pie chart"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem14, Me.GraphToolStripMenuItem14, Me.LogLKScatterToolStripMenuItem})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "&K"
        '
        'TableToolStripMenuItem14
        '
        Me.TableToolStripMenuItem14.Name = "TableToolStripMenuItem14"
        Me.TableToolStripMenuItem14.Text = "Table"
        '
        'GraphToolStripMenuItem14
        '
        Me.GraphToolStripMenuItem14.Name = "GraphToolStripMenuItem14"
        Me.GraphToolStripMenuItem14.Text = "Graph"
        '
        'LogLKScatterToolStripMenuItem
        '
        Me.LogLKScatterToolStripMenuItem.Name = "LogLKScatterToolStripMenuItem"
        Me.LogLKScatterToolStripMenuItem.Text = "LogL-K scatter"
        '
        'FStatisticsToolStripMenuItem
        '
        Me.FStatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocusFstToolStripMenuItem, Me.LocusFisToolStripMenuItem, Me.TableToolStripMenuItem4, Me.ClusterFStatisticsToolStripMenuItem, Me.PopulationFstToolStripMenuItem, Me.ToolStripMenuItem8})
        Me.FStatisticsToolStripMenuItem.Name = "FStatisticsToolStripMenuItem"
        Me.FStatisticsToolStripMenuItem.Text = "&F-statistics"
        '
        'LocusFstToolStripMenuItem
        '
        Me.LocusFstToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem1, Me.GraphToolStripMenuItem2})
        Me.LocusFstToolStripMenuItem.Name = "LocusFstToolStripMenuItem"
        Me.LocusFstToolStripMenuItem.Text = "Locus Fst"
        '
        'TableToolStripMenuItem1
        '
        Me.TableToolStripMenuItem1.Name = "TableToolStripMenuItem1"
        Me.TableToolStripMenuItem1.Text = "Table"
        '
        'GraphToolStripMenuItem2
        '
        Me.GraphToolStripMenuItem2.Name = "GraphToolStripMenuItem2"
        Me.GraphToolStripMenuItem2.Text = "Graph"
        '
        'LocusFisToolStripMenuItem
        '
        Me.LocusFisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem2, Me.GraphToolStripMenuItem3})
        Me.LocusFisToolStripMenuItem.Name = "LocusFisToolStripMenuItem"
        Me.LocusFisToolStripMenuItem.Text = "Locus Fis"
        '
        'TableToolStripMenuItem2
        '
        Me.TableToolStripMenuItem2.Name = "TableToolStripMenuItem2"
        Me.TableToolStripMenuItem2.Text = "Table"
        '
        'GraphToolStripMenuItem3
        '
        Me.GraphToolStripMenuItem3.Name = "GraphToolStripMenuItem3"
        Me.GraphToolStripMenuItem3.Text = "Graph"
        '
        'TableToolStripMenuItem4
        '
        Me.TableToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem6, Me.GraphToolStripMenuItem7})
        Me.TableToolStripMenuItem4.Name = "TableToolStripMenuItem4"
        Me.TableToolStripMenuItem4.Text = "Individual F"
        '
        'TableToolStripMenuItem6
        '
        Me.TableToolStripMenuItem6.Name = "TableToolStripMenuItem6"
        Me.TableToolStripMenuItem6.Text = "Table"
        '
        'GraphToolStripMenuItem7
        '
        Me.GraphToolStripMenuItem7.Name = "GraphToolStripMenuItem7"
        Me.GraphToolStripMenuItem7.Text = "Graph"
        '
        'ClusterFStatisticsToolStripMenuItem
        '
        Me.ClusterFStatisticsToolStripMenuItem.Name = "ClusterFStatisticsToolStripMenuItem"
        Me.ClusterFStatisticsToolStripMenuItem.Text = "Cluster F-statistics"
        '
        'PopulationFstToolStripMenuItem
        '
        Me.PopulationFstToolStripMenuItem.Name = "PopulationFstToolStripMenuItem"
        Me.PopulationFstToolStripMenuItem.Text = "Population Fst"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Population Fst heat map"
        '
        'AlleleFrequencyToolStripMenuItem
        '
        Me.AlleleFrequencyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleleFreTabToolStripMenuItem, Me.GraphToolStripMenuItem1})
        Me.AlleleFrequencyToolStripMenuItem.Name = "AlleleFrequencyToolStripMenuItem"
        Me.AlleleFrequencyToolStripMenuItem.Text = "A&llele frequency"
        '
        'AlleleFreTabToolStripMenuItem
        '
        Me.AlleleFreTabToolStripMenuItem.Name = "AlleleFreTabToolStripMenuItem"
        Me.AlleleFreTabToolStripMenuItem.Text = "Table"
        '
        'GraphToolStripMenuItem1
        '
        Me.GraphToolStripMenuItem1.Name = "GraphToolStripMenuItem1"
        Me.GraphToolStripMenuItem1.Text = "Graph"
        '
        'HybridClassesToolStripMenuItem
        '
        Me.HybridClassesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem3, Me.GraphToolStripMenuItem4, Me.GenerationToolStripMenuItem, Me.Mean012ToolStripMenuItem, Me.Mean12ToolStripMenuItem})
        Me.HybridClassesToolStripMenuItem.Name = "HybridClassesToolStripMenuItem"
        Me.HybridClassesToolStripMenuItem.Text = "&Hybrid classes"
        '
        'TableToolStripMenuItem3
        '
        Me.TableToolStripMenuItem3.Name = "TableToolStripMenuItem3"
        Me.TableToolStripMenuItem3.Text = "Table"
        '
        'GraphToolStripMenuItem4
        '
        Me.GraphToolStripMenuItem4.Name = "GraphToolStripMenuItem4"
        Me.GraphToolStripMenuItem4.Text = "Graph"
        '
        'GenerationToolStripMenuItem
        '
        Me.GenerationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem7, Me.GraphToolStripMenuItem8})
        Me.GenerationToolStripMenuItem.Name = "GenerationToolStripMenuItem"
        Me.GenerationToolStripMenuItem.Text = "Generation"
        '
        'TableToolStripMenuItem7
        '
        Me.TableToolStripMenuItem7.Name = "TableToolStripMenuItem7"
        Me.TableToolStripMenuItem7.Text = "Table"
        '
        'GraphToolStripMenuItem8
        '
        Me.GraphToolStripMenuItem8.Name = "GraphToolStripMenuItem8"
        Me.GraphToolStripMenuItem8.Text = "Graph"
        '
        'Mean012ToolStripMenuItem
        '
        Me.Mean012ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem8, Me.GraphToolStripMenuItem9})
        Me.Mean012ToolStripMenuItem.Name = "Mean012ToolStripMenuItem"
        Me.Mean012ToolStripMenuItem.Text = "Mean 0/1/2"
        '
        'TableToolStripMenuItem8
        '
        Me.TableToolStripMenuItem8.Name = "TableToolStripMenuItem8"
        Me.TableToolStripMenuItem8.Text = "Table"
        '
        'GraphToolStripMenuItem9
        '
        Me.GraphToolStripMenuItem9.Name = "GraphToolStripMenuItem9"
        Me.GraphToolStripMenuItem9.Text = "Graph"
        '
        'Mean12ToolStripMenuItem
        '
        Me.Mean12ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem9, Me.GraphToolStripMenuItem10})
        Me.Mean12ToolStripMenuItem.Name = "Mean12ToolStripMenuItem"
        Me.Mean12ToolStripMenuItem.Text = "Mean 1/2"
        '
        'TableToolStripMenuItem9
        '
        Me.TableToolStripMenuItem9.Name = "TableToolStripMenuItem9"
        Me.TableToolStripMenuItem9.Text = "Table"
        '
        'GraphToolStripMenuItem10
        '
        Me.GraphToolStripMenuItem10.Name = "GraphToolStripMenuItem10"
        Me.GraphToolStripMenuItem10.Text = "Graph"
        '
        'MigrationRatesToolStripMenuItem
        '
        Me.MigrationRatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem5, Me.GraphToolStripMenuItem6, Me.HeatmapToolStripMenuItem2, Me.GraphToolStripMenuItem5})
        Me.MigrationRatesToolStripMenuItem.Name = "MigrationRatesToolStripMenuItem"
        Me.MigrationRatesToolStripMenuItem.Text = "&Migration rates"
        '
        'TableToolStripMenuItem5
        '
        Me.TableToolStripMenuItem5.Name = "TableToolStripMenuItem5"
        Me.TableToolStripMenuItem5.Text = "Table"
        '
        'GraphToolStripMenuItem6
        '
        Me.GraphToolStripMenuItem6.Name = "GraphToolStripMenuItem6"
        Me.GraphToolStripMenuItem6.Text = "Graph"
        '
        'HeatmapToolStripMenuItem2
        '
        Me.HeatmapToolStripMenuItem2.Name = "HeatmapToolStripMenuItem2"
        Me.HeatmapToolStripMenuItem2.Text = "Heat map"
        '
        'GraphToolStripMenuItem5
        '
        Me.GraphToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeToolStripMenuItem, Me.ToolStripMenuItem6})
        Me.GraphToolStripMenuItem5.Name = "GraphToolStripMenuItem5"
        Me.GraphToolStripMenuItem5.Text = "Ne"
        '
        'NeToolStripMenuItem
        '
        Me.NeToolStripMenuItem.Name = "NeToolStripMenuItem"
        Me.NeToolStripMenuItem.Text = "Table"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "Graph"
        '
        'CoAssignToolStripMenuItem
        '
        Me.CoAssignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem10, Me.GraphToolStripMenuItem11, Me.HeatMapToolStripMenuItem})
        Me.CoAssignToolStripMenuItem.Name = "CoAssignToolStripMenuItem"
        Me.CoAssignToolStripMenuItem.Text = "&Co-assignment"
        '
        'TableToolStripMenuItem10
        '
        Me.TableToolStripMenuItem10.Name = "TableToolStripMenuItem10"
        Me.TableToolStripMenuItem10.Text = "Table"
        '
        'GraphToolStripMenuItem11
        '
        Me.GraphToolStripMenuItem11.Name = "GraphToolStripMenuItem11"
        Me.GraphToolStripMenuItem11.Text = "Graph"
        '
        'HeatMapToolStripMenuItem
        '
        Me.HeatMapToolStripMenuItem.Name = "HeatMapToolStripMenuItem"
        Me.HeatMapToolStripMenuItem.Text = "Heat map"
        '
        'RelatednessToolStripMenuItem
        '
        Me.RelatednessToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem11, Me.GraphToolStripMenuItem12, Me.HeatMapToolStripMenuItem1})
        Me.RelatednessToolStripMenuItem.Name = "RelatednessToolStripMenuItem"
        Me.RelatednessToolStripMenuItem.Text = "&Relatedness"
        '
        'TableToolStripMenuItem11
        '
        Me.TableToolStripMenuItem11.Name = "TableToolStripMenuItem11"
        Me.TableToolStripMenuItem11.Text = "Table"
        '
        'GraphToolStripMenuItem12
        '
        Me.GraphToolStripMenuItem12.Name = "GraphToolStripMenuItem12"
        Me.GraphToolStripMenuItem12.Text = "Graph"
        '
        'HeatMapToolStripMenuItem1
        '
        Me.HeatMapToolStripMenuItem1.Name = "HeatMapToolStripMenuItem1"
        Me.HeatMapToolStripMenuItem1.Text = "Heat map"
        '
        'KinShipToolStripMenuItem
        '
        Me.KinShipToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem18, Me.HeatmapToolStripMenuItem3})
        Me.KinShipToolStripMenuItem.Name = "KinShipToolStripMenuItem"
        Me.KinShipToolStripMenuItem.Text = "K&inship"
        '
        'TableToolStripMenuItem18
        '
        Me.TableToolStripMenuItem18.Name = "TableToolStripMenuItem18"
        Me.TableToolStripMenuItem18.Text = "Table"
        '
        'HeatmapToolStripMenuItem3
        '
        Me.HeatmapToolStripMenuItem3.Name = "HeatmapToolStripMenuItem3"
        Me.HeatmapToolStripMenuItem3.Text = "Heat map"
        '
        'LocusAdmixToolStripMenuItem
        '
        Me.LocusAdmixToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem12, Me.GraphToolStripMenuItem13})
        Me.LocusAdmixToolStripMenuItem.Name = "LocusAdmixToolStripMenuItem"
        Me.LocusAdmixToolStripMenuItem.Text = "L&ocus admixture"
        '
        'TableToolStripMenuItem12
        '
        Me.TableToolStripMenuItem12.Name = "TableToolStripMenuItem12"
        Me.TableToolStripMenuItem12.Text = "Table"
        '
        'GraphToolStripMenuItem13
        '
        Me.GraphToolStripMenuItem13.Name = "GraphToolStripMenuItem13"
        Me.GraphToolStripMenuItem13.Text = "Graph"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'SimulatedTrueAdmixtureToolStripMenuItem1
        '
        Me.SimulatedTrueAdmixtureToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem13, Me.BarChartToolStripMenuItem1})
        Me.SimulatedTrueAdmixtureToolStripMenuItem1.Name = "SimulatedTrueAdmixtureToolStripMenuItem1"
        Me.SimulatedTrueAdmixtureToolStripMenuItem1.Text = "Simulated true admixture"
        '
        'TableToolStripMenuItem13
        '
        Me.TableToolStripMenuItem13.Name = "TableToolStripMenuItem13"
        Me.TableToolStripMenuItem13.Text = "Table"
        '
        'BarChartToolStripMenuItem1
        '
        Me.BarChartToolStripMenuItem1.Name = "BarChartToolStripMenuItem1"
        Me.BarChartToolStripMenuItem1.Text = "Bar chart"
        '
        'SimulatedTruePedigreeToolStripMenuItem1
        '
        Me.SimulatedTruePedigreeToolStripMenuItem1.Name = "SimulatedTruePedigreeToolStripMenuItem1"
        Me.SimulatedTruePedigreeToolStripMenuItem1.Text = "Simulated true pedigree"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'STRUCTUREToolStripMenuItem
        '
        Me.STRUCTUREToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem15, Me.BarChartToolStripMenuItem})
        Me.STRUCTUREToolStripMenuItem.Name = "STRUCTUREToolStripMenuItem"
        Me.STRUCTUREToolStripMenuItem.Text = "STRUCTURE"
        '
        'TableToolStripMenuItem15
        '
        Me.TableToolStripMenuItem15.Name = "TableToolStripMenuItem15"
        Me.TableToolStripMenuItem15.Text = "Table"
        '
        'BarChartToolStripMenuItem
        '
        Me.BarChartToolStripMenuItem.Name = "BarChartToolStripMenuItem"
        Me.BarChartToolStripMenuItem.Text = "Bar chart"
        '
        'ADMIXTUREToolStripMenuItem
        '
        Me.ADMIXTUREToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem16, Me.BarChartToolStripMenuItem2})
        Me.ADMIXTUREToolStripMenuItem.Name = "ADMIXTUREToolStripMenuItem"
        Me.ADMIXTUREToolStripMenuItem.Text = "ADMIXTURE"
        '
        'TableToolStripMenuItem16
        '
        Me.TableToolStripMenuItem16.Name = "TableToolStripMenuItem16"
        Me.TableToolStripMenuItem16.Text = "Table"
        '
        'BarChartToolStripMenuItem2
        '
        Me.BarChartToolStripMenuItem2.Name = "BarChartToolStripMenuItem2"
        Me.BarChartToolStripMenuItem2.Text = "Bar chart"
        '
        'SNMFToolStripMenuItem
        '
        Me.SNMFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TableToolStripMenuItem17, Me.BarChartToolStripMenuItem3})
        Me.SNMFToolStripMenuItem.Name = "SNMFToolStripMenuItem"
        Me.SNMFToolStripMenuItem.Text = "sNMF"
        '
        'TableToolStripMenuItem17
        '
        Me.TableToolStripMenuItem17.Name = "TableToolStripMenuItem17"
        Me.TableToolStripMenuItem17.Text = "Table"
        '
        'BarChartToolStripMenuItem3
        '
        Me.BarChartToolStripMenuItem3.Name = "BarChartToolStripMenuItem3"
        Me.BarChartToolStripMenuItem3.Text = "Bar chart"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutPopClusterToolStripMenuItem, Me.GuideToolStripMenuItem, Me.UpdateHistoryToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutPopClusterToolStripMenuItem
        '
        Me.AboutPopClusterToolStripMenuItem.Name = "AboutPopClusterToolStripMenuItem"
        Me.AboutPopClusterToolStripMenuItem.Text = "&About"
        '
        'GuideToolStripMenuItem
        '
        Me.GuideToolStripMenuItem.Name = "GuideToolStripMenuItem"
        Me.GuideToolStripMenuItem.Text = "&Guide"
        '
        'UpdateHistoryToolStripMenuItem
        '
        Me.UpdateHistoryToolStripMenuItem.Name = "UpdateHistoryToolStripMenuItem"
        Me.UpdateHistoryToolStripMenuItem.Text = "&Update history"
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = False
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "PopCluster"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents RunToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewResultsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecentProjectsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StartRunningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopRunningToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenotypeDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProjectSettingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AssignmentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FStatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleleFrequencyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleleFreTabToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents HybridClassesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MigrationRatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutPopClusterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GuideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateHistoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Project1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Project2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Project3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Project4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Project5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Project6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher
    Friend WithEvents AllResultsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LocusFstToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LocusFisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents GenerationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents Mean012ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents Mean12ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents CoAssignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents RelatednessToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents GraphSortedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XYPieChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents SimulatedTrueAdmixtureToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents BarChartToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SimulatedTruePedigreeToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripRunTime As ToolStripMenuItem
    Friend WithEvents MoveRateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrrtLogLikelihhodToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BtLogLikelihoodToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FstToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents LocusAdmixToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents GraphToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents AllAboveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SimulationParametersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HeatMapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HeatMapToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents HeatmapToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents NeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents STRUCTUREToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ADMIXTUREToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SNMFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripRunTimeAdmix As ToolStripMenuItem
    Friend WithEvents ToleranceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndivAdmixMeanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FstToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PopQToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllAboveToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents IndivAdmixSDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents BarChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents BarChartToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents BarChartToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents KinShipToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogLKScatterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TableToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents HeatmapToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ClusterFStatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PopulationFstToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents VCF2Dat As ToolStripMenuItem
    Friend WithEvents ConvertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Ped2DatToolStripMenuItem As ToolStripMenuItem
End Class
