' Declares one part of the partial Form72 class: the window's Windows Forms controls, followed by
' private working fields for SQL data access and counting. The controls are declared WithEvents,
' so methods of the class can attach to their events with Handles clauses. The working fields are
' class-level, so every method of the form shares them rather than each call keeping its own copy.
' The data fields come in groups keyed by a numeric suffix, each pairing a SqlDataAdapter with a
' DataRow and, for most suffixes, a SQL string and an Integer counter. Importing System.IO.File
' brings that class's shared members, such as Exists, into scope without qualification.
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms

    Friend WithEvents CheckBox73 As CheckBox
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them detaches its
    ''' Handles-bound handlers from the old control and attaches them to the new one. A field set to
    ''' Nothing therefore raises no events until a control is assigned again.
    ''' </summary>
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents ListBox12 As ListBox
    Friend WithEvents ListBox13 As ListBox
    Friend WithEvents Label58 As Label
    Friend WithEvents CheckBox85 As CheckBox
    ''' <summary>
    ''' Setting Value outside the range Minimum to Maximum throws ArgumentOutOfRangeException, so
    ''' any progress count written here must stay within that range, or Maximum must be raised
    ''' before Value.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents CheckBox54 As CheckBox
    Friend WithEvents CheckBox63 As CheckBox
    ''' <summary>
    ''' A ListBox reports SelectedIndex as -1 and SelectedItem as Nothing when no row is selected,
    ''' so code reading these lists has to allow for that before indexing Items.
    ''' </summary>
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ListBox28 As ListBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents Panel20 As Panel
    ''' <summary>
    ''' Windows Forms treats RadioButtons that share a parent control as one exclusive group. The
    ''' Panel or GroupBox each button sits in therefore decides which buttons clear one another when
    ''' one is checked.
    ''' </summary>
    Friend WithEvents RadioButton28 As RadioButton
    Friend WithEvents RadioButton29 As RadioButton
    Friend WithEvents RadioButton30 As RadioButton
    Friend WithEvents Panel21 As Panel
    Friend WithEvents RadioButton31 As RadioButton
    Friend WithEvents RadioButton32 As RadioButton
    Friend WithEvents ListBox29 As ListBox
    Friend WithEvents Label85 As Label
    Friend WithEvents TextBox27 As TextBox
    ''' <summary>
    ''' A ComboBox in the default DropDown style can hold typed text that matches no item. In that
    ''' case SelectedIndex is -1 while Text is not empty, so reading Text and reading SelectedItem
    ''' can give different answers.
    ''' </summary>
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label86 As Label
    Friend WithEvents CheckBox67 As CheckBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents CheckBox75 As CheckBox
    Friend WithEvents CheckBox82 As CheckBox
    Friend WithEvents Label87 As Label
    ''' <summary>
    ''' A GroupBox, like a Panel, is a parent container, so the controls placed inside it are hidden
    ''' or disabled together with it.
    ''' </summary>
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents CheckBox86 As CheckBox
    Friend WithEvents CheckBox87 As CheckBox
    Friend WithEvents CheckBox88 As CheckBox
    Friend WithEvents CheckBox89 As CheckBox
    Friend WithEvents CheckBox90 As CheckBox
    Friend WithEvents CheckBox91 As CheckBox
    Friend WithEvents CheckBox92 As CheckBox
    Friend WithEvents CheckBox93 As CheckBox
    Friend WithEvents Label88 As Label
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents Label89 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents CheckBox94 As CheckBox
    Friend WithEvents CheckBox95 As CheckBox
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents ListBox30 As ListBox
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents ListBox31 As ListBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents Label98 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents Label100 As Label
    Friend WithEvents ListBox32 As ListBox
    Friend WithEvents ListBox33 As ListBox
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents Label101 As Label
    Friend WithEvents ComboBox22 As ComboBox
    Friend WithEvents Label102 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label104 As Label
    Friend WithEvents TextBox33 As TextBox
    ''' <summary>
    ''' Controls on a TabPage that is not currently selected keep their values and can still be read
    ''' and written in code. Only what is displayed depends on which page TabControl1 shows.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label110 As Label
    Friend WithEvents ComboBox23 As ComboBox
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents Label107 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents ListBox35 As ListBox
    Friend WithEvents Panel22 As Panel
    Friend WithEvents RadioButton34 As RadioButton
    Friend WithEvents RadioButton33 As RadioButton
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents RadioButton35 As RadioButton
    Friend WithEvents RadioButton36 As RadioButton
    Friend WithEvents CheckBox107 As CheckBox
    Friend WithEvents CheckBox108 As CheckBox
    Friend WithEvents CheckBox104 As CheckBox
    Friend WithEvents CheckBox103 As CheckBox
    Friend WithEvents CheckBox102 As CheckBox
    Friend WithEvents CheckBox101 As CheckBox
    Friend WithEvents CheckBox100 As CheckBox
    Friend WithEvents CheckBox99 As CheckBox
    Friend WithEvents Label112 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents TextBox44 As TextBox
    Friend WithEvents TextBox43 As TextBox
    Friend WithEvents TextBox42 As TextBox
    Friend WithEvents TextBox41 As TextBox
    Friend WithEvents TextBox40 As TextBox
    Friend WithEvents TextBox39 As TextBox
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents Label113 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents CheckBox109 As CheckBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents RadioButton16 As RadioButton
    Friend WithEvents CheckBox119 As CheckBox
    Friend WithEvents CheckBox120 As CheckBox
    Friend WithEvents CheckBox121 As CheckBox
    Friend WithEvents CheckBox122 As CheckBox
    Friend WithEvents CheckBox123 As CheckBox
    Friend WithEvents CheckBox124 As CheckBox
    Friend WithEvents CheckBox126 As CheckBox
    Friend WithEvents CheckBox127 As CheckBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents CheckBox128 As CheckBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents CheckBox129 As CheckBox
    Friend WithEvents Panel27 As Panel
    Friend WithEvents RadioButton47 As RadioButton
    Friend WithEvents RadioButton48 As RadioButton
    Friend WithEvents CheckBox131 As CheckBox
    Friend WithEvents CheckBox132 As CheckBox
    Friend WithEvents CheckBox133 As CheckBox
    Friend WithEvents Label68 As Label
    Friend WithEvents CheckBox134 As CheckBox
    Friend WithEvents TextBox76 As TextBox
    Friend WithEvents CheckBox135 As CheckBox
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents Label70 As Label
    Friend WithEvents TextBox77 As TextBox
    Friend WithEvents Label123 As Label
    Friend WithEvents ListBox36 As ListBox
    Friend WithEvents ComboBox28 As ComboBox
    Friend WithEvents ComboBox29 As ComboBox
    Friend WithEvents ComboBox30 As ComboBox
    Friend WithEvents Label127 As Label
    Friend WithEvents ComboBox31 As ComboBox
    Friend WithEvents Label134 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents Label141 As Label
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents TextBox75 As TextBox
    Friend WithEvents CheckBox136 As CheckBox
    Friend WithEvents TextBox78 As TextBox
    Friend WithEvents Panel28 As Panel
    Friend WithEvents TabControl4 As TabControl
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents Label31 As Label
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox137 As CheckBox
    Friend WithEvents TextBox81 As TextBox
    Friend WithEvents CheckBox139 As CheckBox
    Friend WithEvents CheckBox158 As CheckBox
    Friend WithEvents CheckBox159 As CheckBox
    Friend WithEvents TextBox136 As TextBox
    Friend WithEvents Label179 As Label
    Friend WithEvents TextBox137 As TextBox
    Friend WithEvents TextBox138 As TextBox
    Friend WithEvents TextBox139 As TextBox
    Friend WithEvents TextBox140 As TextBox
    Friend WithEvents TextBox141 As TextBox
    Friend WithEvents TextBox142 As TextBox
    Friend WithEvents TextBox143 As TextBox
    Friend WithEvents TextBox144 As TextBox
    Friend WithEvents CheckBox160 As CheckBox
    Friend WithEvents CheckBox162 As CheckBox
    Friend WithEvents CheckBox163 As CheckBox
    Friend WithEvents CheckBox164 As CheckBox
    Friend WithEvents CheckBox165 As CheckBox
    Friend WithEvents CheckBox166 As CheckBox
    Friend WithEvents CheckBox167 As CheckBox
    Friend WithEvents CheckBox168 As CheckBox
    Friend WithEvents CheckBox169 As CheckBox
    Friend WithEvents Label180 As Label
    Friend WithEvents Label181 As Label
    Friend WithEvents Label182 As Label
    Friend WithEvents Panel32 As Panel
    Friend WithEvents RadioButton56 As RadioButton
    Friend WithEvents RadioButton57 As RadioButton
    Friend WithEvents Panel33 As Panel
    Friend WithEvents RadioButton59 As RadioButton
    Friend WithEvents RadioButton60 As RadioButton
    Friend WithEvents CheckBox171 As CheckBox
    Friend WithEvents CheckBox173 As CheckBox
    Friend WithEvents CheckBox174 As CheckBox
    Friend WithEvents Label183 As Label
    Friend WithEvents TabPage15 As TabPage
    Friend WithEvents CheckBox175 As CheckBox
    Friend WithEvents Panel34 As Panel
    Friend WithEvents RadioButton61 As RadioButton
    Friend WithEvents RadioButton62 As RadioButton
    Friend WithEvents Label184 As Label
    Friend WithEvents TextBox145 As TextBox
    Friend WithEvents CheckBox176 As CheckBox
    Friend WithEvents Label185 As Label
    Friend WithEvents TextBox146 As TextBox
    Friend WithEvents CheckBox178 As CheckBox
    Friend WithEvents CheckBox179 As CheckBox
    Friend WithEvents CheckBox180 As CheckBox
    Friend WithEvents CheckBox181 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents CheckBox76 As CheckBox
    Friend WithEvents CheckBox247 As CheckBox
    Friend WithEvents TextBox244 As TextBox
    Friend WithEvents CheckBox276 As CheckBox
    Friend WithEvents TextBox249 As TextBox
    Friend WithEvents CheckBox275 As CheckBox
    Friend WithEvents TextBox247 As TextBox
    Friend WithEvents TextBox248 As TextBox
    Friend WithEvents CheckBox273 As CheckBox
    Friend WithEvents TextBox245 As TextBox
    Friend WithEvents TextBox246 As TextBox
    Friend WithEvents Label269 As Label
    Friend WithEvents Panel57 As Panel
    Friend WithEvents TextBox251 As TextBox
    Friend WithEvents RadioButton58 As RadioButton
    Friend WithEvents RadioButton124 As RadioButton
    Friend WithEvents RadioButton125 As RadioButton
    Friend WithEvents Label270 As Label
    Friend WithEvents Panel58 As Panel
    Friend WithEvents RadioButton126 As RadioButton
    Friend WithEvents RadioButton127 As RadioButton
    Friend WithEvents RadioButton128 As RadioButton
    Friend WithEvents Label273 As Label
    Friend WithEvents Panel61 As Panel
    Friend WithEvents Label271 As Label
    Friend WithEvents Label272 As Label
    Friend WithEvents Panel59 As Panel
    Friend WithEvents RadioButton129 As RadioButton
    Friend WithEvents RadioButton130 As RadioButton
    Friend WithEvents Panel60 As Panel
    Friend WithEvents RadioButton131 As RadioButton
    Friend WithEvents RadioButton132 As RadioButton
    Friend WithEvents TabControl12 As TabControl
    Friend WithEvents TabPage32 As TabPage
    Friend WithEvents TextBox253 As TextBox
    Friend WithEvents TextBox254 As TextBox
    Friend WithEvents TextBox255 As TextBox
    Friend WithEvents TextBox256 As TextBox
    Friend WithEvents CheckBox277 As CheckBox
    Friend WithEvents TextBox257 As TextBox
    Friend WithEvents TextBox258 As TextBox
    Friend WithEvents CheckBox278 As CheckBox
    Friend WithEvents TextBox259 As TextBox
    Friend WithEvents CheckBox279 As CheckBox
    Friend WithEvents Label277 As Label
    Friend WithEvents Panel62 As Panel
    Friend WithEvents RadioButton133 As RadioButton
    Friend WithEvents RadioButton134 As RadioButton
    Friend WithEvents RadioButton135 As RadioButton
    Friend WithEvents TextBox260 As TextBox
    Friend WithEvents CheckBox281 As CheckBox
    Friend WithEvents Label278 As Label
    ''' <summary>
    ''' In a CheckedListBox the checked state is separate from the selection. CheckedItems and
    ''' CheckedIndices list the ticked entries, while SelectedIndex tracks only the highlighted row.
    ''' With CheckOnClick at its default of False, the first click selects an entry and a second
    ''' click toggles its check.
    ''' </summary>
    Friend WithEvents CheckedListBox9 As CheckedListBox
    Friend WithEvents CheckBox282 As CheckBox
    Friend WithEvents TextBox261 As TextBox
    Friend WithEvents Label279 As Label
    Friend WithEvents CheckBox283 As CheckBox
    Friend WithEvents TextBox262 As TextBox
    Friend WithEvents TextBox263 As TextBox
    Friend WithEvents TextBox264 As TextBox
    Friend WithEvents CheckBox284 As CheckBox
    Friend WithEvents CheckBox285 As CheckBox
    Friend WithEvents TextBox265 As TextBox
    Friend WithEvents Label280 As Label
    Friend WithEvents TextBox266 As TextBox
    Friend WithEvents TextBox267 As TextBox
    Friend WithEvents TextBox268 As TextBox
    Friend WithEvents TextBox269 As TextBox
    Friend WithEvents TextBox270 As TextBox
    Friend WithEvents TextBox271 As TextBox

    ''' <summary>
    ''' In Visual Basic a declaration like this gives every listed name the final As type, so all
    ''' seven adapters are SqlClient.SqlDataAdapter. Each one stays Nothing until a method creates
    ''' it, and calling Fill or Update on it before that raises NullReferenceException. The suffixes
    ''' 12, 11, 10, 9, 20, 3 and 2 match the DataRow names on the next line.
    ''' </summary>
    Private data_adapter12, data_adapter11, data_adapter10, data_adapter9, data_adapter20, data_adapter3, data_adapter2 As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The unsuffixed data_row has no adapter of the same name, while the other seven rows match
    ''' the adapters above one for one. Every DataRow field here is Nothing until a row is assigned
    ''' to it.
    ''' </summary>
    Private data_row12, data_row11, data_row10, data_row9, data_row20, data_row3, data_row2, data_row As DataRow
    ''' <summary>
    ''' strSQL covers suffixes 12, 11, 10, 9, 3 and 2 but not 20; the adapter and counter for suffix
    ''' 20 sit beside a separately named query20 string. Like the other String fields, these start
    ''' as Nothing.
    ''' </summary>
    Private strSQL12, strSQL11, strSQL10, strSQL9, strSQL3, strSQL2 As String
    Private li As String
    Private userg As String
    Private query20, query1 As String
    ''' <summary>
    ''' These counters share the adapters' suffixes except 2, which has no counter here. Like every
    ''' Integer field they start at 0 and keep their value between calls. Unless the project
    ''' disables overflow checks, adding past 2,147,483,647 throws OverflowException.
    ''' </summary>
    Private kk12, kk11, kk10, kk9, kk20, kk3 As Integer
    Private kk As Integer
    ''' <summary>
    ''' Because i and the single-letter integers below are class-level rather than local, all
    ''' methods of the form share them. If one method loops on i and calls another that also uses i,
    ''' the inner call moves the outer loop's position.
    ''' </summary>
    Private i As Integer
    Private ia As Integer
    Private XX2 As Integer
    Private k As Integer
    Private l As Integer
    Private pom As Integer
    Private pmonym As Integer
    Private k2 As Integer
    ''' <summary>
    ''' All nine names here are String because one As clause covers the whole list, and each starts
    ''' as Nothing until assigned.
    ''' </summary>
    Private dnam, m_stro_def, pmonytt, shh, shh1, pom1, pomn1, pom41, rpom1r As String
    ''' <summary>
    ''' Inside a class, Dim without an access modifier declares a Private field, so these fields
    ''' with suffix 22 have the same visibility as the Private ones above. They form one more full
    ''' group of adapter, row, counter and SQL string.
    ''' </summary>
    Dim data_adapter22 As SqlClient.SqlDataAdapter
    Dim data_row22 As DataRow
    Dim k22 As Integer
    Dim strSQL22 As String
    Dim pi1 As String
End Class
