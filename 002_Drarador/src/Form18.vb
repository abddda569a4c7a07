' Shows one of many compiled Crystal reports in CrystalReportViewer1, chosen at load time by the
' global bond_kind key, and empties working tables when the form closes. Form18_Load builds the
' chosen report and points each of its tables at the server in server_name and the "qui" database
' through one shared ConnectionInfo. It then hands the report to the viewer. Load also records in
' xxx which cleanup the report needs, and Form18_Closing reads that flag to decide which tables
' delet_record empties. delet_record relies on the SqlCommand that Load, or delet_record1, stores
' in oCmd. A few label and button handlers give Label2 a hover style and hide GroupBox1.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
''' <summary>
''' Form Load runs once per instance, so the report shown is fixed by bond_kind as it stood when the
''' form first loaded; changing bond_kind afterwards does not switch the report in an open form.
''' </summary>
Public Class Form18

    ''' <summary>
    ''' Logon settings that are filled in once and then assigned to each table's logon info in turn,
    ''' for whichever report Load builds.
    ''' </summary>
    Dim myConnectionInfo As New ConnectionInfo()
    ''' <summary>
    ''' Only its Connection is used. Load gives it a connection built from CSQD, and delet_record
    ''' borrows that connection. delet_record1 replaces both the command and the connection with one
    ''' built from CSDD.
    ''' </summary>
    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Cleanup mode read by Form18_Closing: 0 clears the full list of work tables, 2 clears only
    ''' tbalance and acoshow, and 1 skips cleanup. Load resets it to 0 and sets 2 only in the
    ''' pay_ord1, pay_ord2 and pay_ord3 branches.
    ''' </summary>
    Dim xxx As Integer

    ''' <summary>
    ''' Fills server, database and user so myConnectionInfo is usable from construction on. Load
    ''' sets these same three again and adds password and integrated security, so the values the
    ''' report actually uses come from Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' server_name is read here and read again in Load, so a value changed between construction
        ' and loading is the one the report gets.
        myConnectionInfo.ServerName = server_name
        myConnectionInfo.DatabaseName = "qui"
        myConnectionInfo.UserID = "sa"
    End Sub

    ''' <summary>
    ''' Empties the named table with an unfiltered DELETE on oCmd's connection, opening and closing
    ''' that connection itself, so the connection must be closed when this starts. An error from
    ''' Open or from the delete is shown in a message box and not rethrown, so the caller carries
    ''' on. If oCmd is still Nothing, building the command throws before the Try and the exception
    ''' goes to the caller.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)

        ' table_name becomes part of the SQL text, so it has to be a bare table name; every call
        ' in this file passes a fixed literal.
        Dim cmd As New SqlCommand("delete from " + table_name, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1447")
        Finally
            ' Runs after success and after a caught error alike; closing a SqlConnection that is
            ' already closed has no effect, so this is harmless when Open itself failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same delete as delet_record, but it first builds a fresh command and a connection from CSDD
    ''' and stores them in oCmd, so it does not depend on Load. Because it overwrites oCmd, any
    ''' later delet_record call targets the CSDD connection instead of the CSQD one that Load
    ''' created.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        ' The delete runs on its own SqlCommand that shares oCmd's connection; oCmd itself only
        ' serves as the holder of that connection.
        Dim cmd As New SqlCommand("delete from " + table_name, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report named by bond_kind, gives every one of its tables the shared logon, shows
    ''' it and sets xxx for Closing. The first ElseIf whose key matches wins, so a duplicated key
    ''' further down would never be reached. A key that matches no branch leaves the viewer without
    ''' a report from this method, but the zoom and refresh still run. Any exception from building a
    ''' report or applying logon is shown in a message box, and the form still opens.
    ''' </summary>
    Private Sub Form18_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Created before the Try, so oCmd and its connection exist for the deletes on close even
        ' when report setup below fails.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        ' Full cleanup is the default; only the pay_ord branches lower it to the partial mode.
        xxx = 0
        Try
            ' Repeats the constructor's settings so the shared logon is complete right before it
            ' is applied to the tables.
            myConnectionInfo.ServerName = server_name
            myConnectionInfo.DatabaseName = "qui"
            myConnectionInfo.UserID = "sa"
            myConnectionInfo.Password = ""
            ' With IntegratedSecurity on, the logon uses the Windows account of the running
            ' process rather than the UserID and Password set above.
            myConnectionInfo.IntegratedSecurity = True

            ' Every branch follows the same steps: create the report, take each table's LogOnInfo,
            ' replace its ConnectionInfo with myConnectionInfo, and hand it back with
            ' ApplyLogOnInfo. A table left out of that loop would keep the connection stored in
            ' the report itself. A new key needs another ElseIf that repeats all of these steps.
            If bond_kind = "bond4" Then
                Dim rpt As New CrystalReport3
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    ' ApplyLogOnInfo is the call that passes the edited logon back to the table;
                    ' changing tableLogonInfo alone is not enough.
                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                ' ReportSource is set only after every table has its logon, so the viewer's first
                ' data fetch already goes to the server and database in myConnectionInfo.
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bond6" Then
                ' Report class numbers do not follow the keys in any fixed pattern, so each
                ' mapping has to be looked up in its own branch; bond4 gives CrystalReport3 and
                ' bond6 gives CrystalReport4.
                Dim rpt As New CrystalReport4
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "tebook10" Then
                Dim rpt As New CrystalReport102
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt


            ElseIf bond_kind = "mbuzy1" Then
                ' mbuzy1 to mbuzy4 map to four consecutive report classes, CrystalReport16 to
                ' CrystalReport19, in key order.
                Dim rpt As New CrystalReport16
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "mbuzy2" Then
                Dim rpt As New CrystalReport17
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mbuzy3" Then
                Dim rpt As New CrystalReport18
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mbuzy4" Then
                Dim rpt As New CrystalReport19
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury14" Then
                ' inventury14, 15 and 16 use CrystalReport126, 129 and 130. inventury31 to 33
                ' further down use 128, 134 and 135, so the inventury keys are handled in two
                ' separate places in this chain.
                Dim rpt As New CrystalReport126
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury15" Then
                Dim rpt As New CrystalReport129
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury16" Then
                Dim rpt As New CrystalReport130
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt


            ElseIf bond_kind = "acoshow" Then


            ElseIf bond_kind = "frep1" Then
                ' The acoshow key just above matches but builds nothing, so for acoshow the viewer
                ' gets no new source here and xxx stays 0. frep1 to frep7 map to CrystalReport26,
                ' 28, 29, 27, 32, 31 and 30 in key order, which is not ascending.
                Dim rpt As New CrystalReport26
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep2" Then
                Dim rpt As New CrystalReport28
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep3" Then
                Dim rpt As New CrystalReport29
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep4" Then
                Dim rpt As New CrystalReport27
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep5" Then
                Dim rpt As New CrystalReport32
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep6" Then
                Dim rpt As New CrystalReport31
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "frep7" Then
                Dim rpt As New CrystalReport30
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "daily" Then
                ' daily is the only key here that maps to CrystalReport42.
                Dim rpt As New CrystalReport42
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "bill01" Then
                ' Keys with a leading zero (bill01, bill011 to bill019) are different strings from
                ' those without (bill, bill1 to bill15) and select different reports. For example,
                ' bill11 gives CrystalReport61 while bill011 gives CrystalReport65.
                Dim rpt As New CrystalReport53
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "bill14" Then
                Dim rpt As New CrystalReport54
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill018" Then
                ' bill018 and bill017 take CrystalReport55 and 56, in the reverse of their numeric
                ' order.
                Dim rpt As New CrystalReport55
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill017" Then
                Dim rpt As New CrystalReport56
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill015" Then
                Dim rpt As New CrystalReport57
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill016" Then
                Dim rpt As New CrystalReport58
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill13" Then
                Dim rpt As New CrystalReport59
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "bill15" Then
                ' bill15, bill11, bill12 and bill10 take CrystalReport60 to 63 in that order.
                Dim rpt As New CrystalReport60
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill11" Then
                Dim rpt As New CrystalReport61
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill12" Then
                Dim rpt As New CrystalReport62
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill10" Then
                Dim rpt As New CrystalReport63
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)

                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "bill013" Then
                Dim rpt As New CrystalReport64
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill011" Then
                Dim rpt As New CrystalReport65
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill019" Then
                Dim rpt As New CrystalReport66
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill014" Then
                Dim rpt As New CrystalReport67
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill012" Then
                Dim rpt As New CrystalReport68
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "bill" Then
                ' bill and bill1 to bill7 use CrystalReport45 to 52. bill maps to 45, bill5, bill7
                ' and bill6 to 46, 47 and 48, and bill1, bill2, bill4 and bill3 to 49 to 52.
                Dim rpt As New CrystalReport45
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill5" Then
                Dim rpt As New CrystalReport46
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill7" Then
                Dim rpt As New CrystalReport47
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill6" Then
                Dim rpt As New CrystalReport48
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill1" Then
                Dim rpt As New CrystalReport49
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill2" Then
                Dim rpt As New CrystalReport50
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill4" Then
                Dim rpt As New CrystalReport51
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "bill3" Then
                Dim rpt As New CrystalReport52
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mmpro" Then
                ' mmpro, mmpro1 and mmprofit map to CrystalReport69, 70 and 71; mchang, cdraw and
                ' cdraw1 follow with 72 to 74.
                Dim rpt As New CrystalReport69
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mmpro1" Then
                Dim rpt As New CrystalReport70
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mmprofit" Then
                Dim rpt As New CrystalReport71
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "mchang" Then
                Dim rpt As New CrystalReport72
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "cdraw" Then
                Dim rpt As New CrystalReport73
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "cdraw1" Then
                Dim rpt As New CrystalReport74
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "over" Then
                ' over and over1 use CrystalReport80 and 81, but over3 is tested before over2 and
                ' takes 82 while over2 takes 83.
                Dim rpt As New CrystalReport80
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "over1" Then
                Dim rpt As New CrystalReport81
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)

                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "over3" Then
                Dim rpt As New CrystalReport82
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "over2" Then
                Dim rpt As New CrystalReport83
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "pay_ord1" Then
                ' Setting xxx to 2 limits cleanup on close to tbalance and acoshow, so every other
                ' table in the full clear list keeps its rows after this form closes.
                xxx = 2
                Dim rpt As New CrystalReport103
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt

            ElseIf bond_kind = "pay_ord2" Then
                ' Same partial cleanup mode as pay_ord1; pay_ord2 and pay_ord3 use
                ' CrystalReport104 and 105.
                xxx = 2
                Dim rpt As New CrystalReport104
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "pay_ord3" Then
                xxx = 2
                Dim rpt As New CrystalReport105
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)

                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "first_step" Then
                ' first_step, second_step and third_step use consecutive classes CrystalReport106
                ' to 108 and leave xxx at 0, so closing after any of them runs the full clear.
                Dim rpt As New CrystalReport106
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)

                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "second_step" Then
                Dim rpt As New CrystalReport107
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "third_step" Then
                Dim rpt As New CrystalReport108
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "roro" Then
                ' roro uses CrystalReport116. Closing's full list also empties a table named roro,
                ' so this report's table is cleared when the form closes.
                Dim rpt As New CrystalReport116
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo
                    tableLogonInfo.ConnectionInfo = myConnectionInfo
                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury31" Then
                ' inventury31 takes CrystalReport128, which sits between the 126 and 129 used by
                ' inventury14 and inventury15.
                Dim rpt As New CrystalReport128
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo

                    tableLogonInfo.ConnectionInfo = myConnectionInfo

                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury32" Then
                Dim rpt As New CrystalReport134
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo
                    tableLogonInfo.ConnectionInfo = myConnectionInfo
                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            ElseIf bond_kind = "inventury33" Then
                Dim rpt As New CrystalReport135
                Dim tables As Tables = rpt.Database.Tables
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In tables
                    Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo
                    tableLogonInfo.ConnectionInfo = myConnectionInfo
                    table.ApplyLogOnInfo(tableLogonInfo)
                Next table
                CrystalReportViewer1.ReportSource = rpt
            End If
            ' Runs for every key, including ones with no branch; in the Crystal viewer, 1 selects
            ' fit-to-page-width instead of a percentage.
            CrystalReportViewer1.Zoom(1)

            ' Makes the viewer fetch the report's data again, using the logon applied above.
            CrystalReportViewer1.Refresh()
            ' Leaves oCmd's connection closed for delet_record, which calls Open on it. Opening a
            ' SqlConnection that is already open raises an error.
            oCmd.Connection.Close()
        Catch ex As Exception
            ' Reached by errors from report construction or logon; the form stays open with
            ' whatever source the viewer already had.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1052")
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the button does the same as clicking Label2: it resets Label2's font and hides
    ''' GroupBox1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Label2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Gaining focus on the button reuses Label2's hover handler. Nothing is passed as the mouse
    ''' arguments because that handler never reads them.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Me.Label2_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Losing focus reuses Label3's handler, which puts Label2 back to its normal font.
    ''' </summary>
    Private Sub Button1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Me.Label3_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Resets Label2's font before hiding GroupBox1, so the label does not stay in its hover style
    ''' after the click.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.Label3_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Each mouse move over Label2 creates a new 14 point bold underlined font. Moving onto Label3
    ''' is what restores the normal style.
    ''' </summary>
    Private Sub Label2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        Label2.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        ' Restores Label2, not Label3, to 13 point regular, which ends the hover effect that
        ' Label2_MouseMove starts.
        Label2.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Runs the deletes for the mode Load chose. Each delet_record call handles its own errors, so
    ''' one failing table does not stop the rest. The outer Try only catches what escapes
    ''' delet_record, such as oCmd still being Nothing. A value of xxx other than 0, 1 or 2 clears
    ''' nothing.
    ''' </summary>
    Private Sub Form18_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

            ' Example: opening with bond_kind "bill3" leaves xxx at 0, so closing runs 32 deletes,
            ' one per listed table, each opening and then closing the CSQD connection in turn.
            If (xxx = 0) Then
                delet_record("tbill")
                delet_record("tbill1")
                delet_record("tbond")
                delet_record("tbond1")
                delet_record("tebook")
                delet_record("tbalance")
                delet_record("acounts1")
                delet_record("balshow")
                delet_record("mbuzy")
                delet_record("baldate")
                delet_record("tmov")
                delet_record("tcom")
                delet_record("inven")
                delet_record("acoshow")
                delet_record("daily")
                delet_record("profit")
                delet_record("mprofit")
                delet_record("mpro")
                delet_record("mmprofit")
                delet_record("matmov")
                delet_record("slowmat")
                delet_record("cdraw")
                delet_record("overbal")
                delet_record("plist")
                delet_record("mchange")
                delet_record("tfirst")
                delet_record("tcom1")
                delet_record("tcom2")
                delet_record("tdebt")
                delet_record("tcredit")
                delet_record("tebook1")
                delet_record("roro")
            ElseIf (xxx = 1) Then

                ' Leaves every table untouched; this file itself only ever sets xxx to 0 or 2.
                Return
            ElseIf (xxx = 2) Then
                ' Example: opening with "pay_ord2" sets xxx to 2, so closing empties only these
                ' two tables and keeps the rows in the other 30.
                delet_record("tbalance")
                delet_record("acoshow")

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
