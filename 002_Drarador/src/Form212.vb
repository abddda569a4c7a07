' Declares one part of a partial Windows Forms class: the form's check boxes, labels, panels,
' combo boxes, radio buttons and DevComponents tab parts, plus the working fields its code shares.
' Each control is declared WithEvents, so procedures can bind to its events with Handles clauses,
' and renaming a field breaks every handler bound to it. The imports make SQL Server and OLE DB
' data access, Crystal Reports, charting and network-information types usable by name anywhere in
' the class.
Imports DevComponents.DotNetBar.Controls
Imports System.Math
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.NetworkInformation
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.ReportingServices
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents CheckBox285 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Friend makes each control visible to other code in the same assembly. Assigning a new
    ''' control to a WithEvents field moves its Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents CheckBox304 As System.Windows.Forms.CheckBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents CheckBox306 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox307 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox308 As System.Windows.Forms.CheckBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents CheckBox309 As System.Windows.Forms.CheckBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents CheckBox310 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents CheckBox311 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox312 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox313 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SuperTabControlPanel and SuperTabItem come from DevComponents DotNetBar, not standard
    ''' Windows Forms, so the project must reference that library to compile.
    ''' </summary>
    Friend WithEvents SuperTabControlPanel14 As DevComponents.DotNetBar.SuperTabControlPanel
    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive: checking one clears the
    ''' others. The parent is set wherever the controls are added.
    ''' </summary>
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox314 As System.Windows.Forms.CheckBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents CheckBox315 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox316 As System.Windows.Forms.CheckBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents CheckBox317 As System.Windows.Forms.CheckBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents CheckBox318 As System.Windows.Forms.CheckBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents CheckBox319 As System.Windows.Forms.CheckBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents SuperTabItem14 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents CheckBox320 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox321 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox322 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox323 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox324 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents CheckBox325 As System.Windows.Forms.CheckBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents CheckBox326 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox327 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox328 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox329 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel

    ''' <summary>
    ''' A class-level Dim is Private and lives as long as the form. Integers start at 0 and Strings
    ''' at Nothing, so code that reads these before assigning them gets those defaults. Any value
    ''' one method leaves behind is seen by the next method that runs.
    ''' </summary>
    Dim new_acount, k, i As Integer
    Dim n_user, uname, upass, udate, drajj, nnamm, now_user, nm1, nmv, old_nmv As String
    ''' <summary>
    ''' The adapters, rows, SQL strings and counters are declared in parallel sets with matching
    ''' suffixes. Every reference-type field here stays Nothing until assigned, and using one before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1, data_adapter As SqlDataAdapter
    Dim data_row5, data_row4, data_row3, data_row2, data_row1, data_row As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1, strSQL As String
    Dim kk5, kk4, kk3, kk2, kk1, kk, lode_st1 As Integer
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time. To reuse this field for another
    ''' insertion, assign it a new item first.
    ''' </summary>
    Dim item As ListViewItem 'creates item for insertion
End Class
