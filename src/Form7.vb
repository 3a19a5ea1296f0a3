' Declares the controls of a Windows Forms window, plus a shared data table and a process handle,
' and requires every variable to be declared through Option Explicit. Each control field is
' declared WithEvents, so any method whose Handles clause names that field is attached to the
' control's events whenever the field is assigned. The fields start as Nothing and must be given
' an object before their members or events can be used.
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets other code in the same assembly, such as other forms, read and set these
    ''' controls directly. Assigning a new control to a WithEvents field detaches Handles-bound
    ''' methods from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents HybridFstLoad As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents HybridPopDataNo As System.Windows.Forms.RadioButton
    Friend WithEvents HybridPopDataYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents HybridPopFlagFre As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AAAATextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ABCDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ABACTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AABCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AAABTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AABBTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ABABTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LoadNe As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents NumSimPop As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents MigPopFlag As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents NoLocusAdmix As System.Windows.Forms.RadioButton
    Friend WithEvents YesLocusAdmix As System.Windows.Forms.RadioButton
    Friend WithEvents LabelHierarchy As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents HierarchyNo As System.Windows.Forms.RadioButton
    Friend WithEvents HierarchyYes As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A ListBox reports SelectedIndex as -1 and SelectedItem as Nothing while no entry is chosen,
    ''' so code reading this list box or the two below must handle that case.
    ''' </summary>
    Friend WithEvents SearchMethodListBox As System.Windows.Forms.ListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents KinshipRadioButtonNo As System.Windows.Forms.RadioButton
    Friend WithEvents KinshipRadioButtonYes As System.Windows.Forms.RadioButton
    Friend WithEvents FrePriorListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents RelatednessListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' This field is Public and not WithEvents, so no Handles clause can bind to it. It stays
    ''' Nothing until some code assigns a table, and reading its Rows before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Public workTable As DataTable
    ''' <summary>
    ''' WithEvents lets Handles clauses receive this process's events. The Process class raises
    ''' Exited only when EnableRaisingEvents is True, and raises OutputDataReceived only after
    ''' output is redirected and BeginOutputReadLine is called.
    ''' </summary>
    Friend WithEvents myProcess As Process
End Class
