' Changes the shape and contents of SQL Server tables reached through the connection string CSUD.
' The fixe_ methods add columns with ALTER TABLE ADD, Delete_column01 drops a column, ra_table1
' changes a column's type, and the update_ methods write string values into rows. Every method
' builds a fresh SqlConnection, stores it on the module-wide field oCmd, runs exactly one
' statement through a second SqlCommand bound to that connection, and closes the connection in
' Finally, so no connection is left open between calls. Table and column names are pasted into the
' SQL text, while the values written by the update methods travel as parameters. Failures appear
' as a message box with a caption code and never as a return value; some methods skip the box
' while tahdith_new is True, and some discard the error entirely.
Imports System.Data.SqlClient
Partial Module Module3
    ''' <summary>
    ''' Adds 140 columns, colm_name1 through colm_name140, each as varchar (1200), to table_name in
    ''' one ALTER TABLE ADD statement. Because it is a single statement, one bad or already present
    ''' name makes SQL Server reject the whole thing, so either all 140 columns appear or none do. A
    ''' caller that needs the columns added one at a time, skipping those that exist, has to use the
    ''' single-column adders below.
    ''' </summary>
    Public Sub fixe_table27(ByVal table_name As String, ByVal colm_name1 As String, ByVal colm_name2 As String, ByVal colm_name3 As String, ByVal colm_name4 As String, ByVal colm_name5 As String, ByVal colm_name6 As String, ByVal colm_name7 As String, ByVal colm_name8 As String, ByVal colm_name9 As String, ByVal colm_name10 As String, ByVal colm_name11 As String, ByVal colm_name12 As String, ByVal colm_name13 As String, ByVal colm_name14 As String, ByVal colm_name15 As String, ByVal colm_name16 As String, ByVal colm_name17 As String, ByVal colm_name18 As String, ByVal colm_name19 As String, ByVal colm_name20 As String, ByVal colm_name21 As String, ByVal colm_name22 As String, ByVal colm_name23 As String, ByVal colm_name24 As String, ByVal colm_name25 As String, ByVal colm_name26 As String, ByVal colm_name27 As String, ByVal colm_name28 As String, ByVal colm_name29 As String, ByVal colm_name30 As String, ByVal colm_name31 As String, ByVal colm_name32 As String, ByVal colm_name33 As String, ByVal colm_name34 As String, ByVal colm_name35 As String, ByVal colm_name36 As String, ByVal colm_name37 As String, ByVal colm_name38 As String, ByVal colm_name39 As String, ByVal colm_name40 As String, ByVal colm_name41 As String, ByVal colm_name42 As String, ByVal colm_name43 As String, ByVal colm_name44 As String, ByVal colm_name45 As String, ByVal colm_name46 As String, ByVal colm_name47 As String, ByVal colm_name48 As String, ByVal colm_name49 As String, ByVal colm_name50 As String, ByVal colm_name51 As String, ByVal colm_name52 As String, ByVal colm_name53 As String, ByVal colm_name54 As String, ByVal colm_name55 As String, ByVal colm_name56 As String, ByVal colm_name57 As String, ByVal colm_name58 As String, ByVal colm_name59 As String, ByVal colm_name60 As String, ByVal colm_name61 As String, ByVal colm_name62 As String, ByVal colm_name63 As String, ByVal colm_name64 As String, ByVal colm_name65 As String, ByVal colm_name66 As String, ByVal colm_name67 As String, ByVal colm_name68 As String, ByVal colm_name69 As String, ByVal colm_name70 As String, ByVal colm_name71 As String, ByVal colm_name72 As String, ByVal colm_name73 As String, ByVal colm_name74 As String, ByVal colm_name75 As String, ByVal colm_name76 As String, ByVal colm_name77 As String, ByVal colm_name78 As String, ByVal colm_name79 As String, ByVal colm_name80 As String, ByVal colm_name81 As String, ByVal colm_name82 As String, ByVal colm_name83 As String, ByVal colm_name84 As String, ByVal colm_name85 As String, ByVal colm_name86 As String, ByVal colm_name87 As String, ByVal colm_name88 As String, ByVal colm_name89 As String, ByVal colm_name90 As String, ByVal colm_name91 As String, ByVal colm_name92 As String, ByVal colm_name93 As String, ByVal colm_name94 As String, ByVal colm_name95 As String, ByVal colm_name96 As String, ByVal colm_name97 As String, ByVal colm_name98 As String, ByVal colm_name99 As String, ByVal colm_name100 As String, ByVal colm_name101 As String, ByVal colm_name102 As String, ByVal colm_name103 As String, ByVal colm_name104 As String, ByVal colm_name105 As String, ByVal colm_name106 As String, ByVal colm_name107 As String, ByVal colm_name108 As String, ByVal colm_name109 As String, ByVal colm_name110 As String, ByVal colm_name111 As String, ByVal colm_name112 As String, ByVal colm_name113 As String, ByVal colm_name114 As String, ByVal colm_name115 As String, ByVal colm_name116 As String, ByVal colm_name117 As String, ByVal colm_name118 As String, ByVal colm_name119 As String, ByVal colm_name120 As String, ByVal colm_name121 As String, ByVal colm_name122 As String, ByVal colm_name123 As String, ByVal colm_name124 As String, ByVal colm_name125 As String, ByVal colm_name126 As String, ByVal colm_name127 As String, ByVal colm_name128 As String, ByVal colm_name129 As String, ByVal colm_name130 As String, ByVal colm_name131 As String, ByVal colm_name132 As String, ByVal colm_name133 As String, ByVal colm_name134 As String, ByVal colm_name135 As String, ByVal colm_name136 As String, ByVal colm_name137 As String, ByVal colm_name138 As String, ByVal colm_name139 As String, ByVal colm_name140 As String)
        Try
            ' oCmd is the module-wide command shared by every method in this file and is replaced
            ' on each call. Here it only carries the new connection, so any other code holding the
            ' previous oCmd keeps its old, closed connection.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' The statement runs through this second command, which shares oCmd's connection
            ' object. Creating it before Open is fine because the connection only has to be open
            ' when ExecuteNonQuery runs.
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            ' The names are joined in argument order with the fixed type text. For table Items
            ' with first columns a and b the text starts ALTER TABLE Items ADD a varchar (1200),b
            ' varchar (1200), and so on. From column 41 onward the separator has an extra space,
            ' which SQL Server ignores. The declared widths add up to 140 × 1200 = 168,000
            ' characters per row.
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (1200)," & colm_name2 & " varchar (1200)," & colm_name3 & " varchar (1200)," & colm_name4 & " varchar (1200)," & colm_name5 & " varchar (1200)," & colm_name6 & " varchar (1200)," & colm_name7 & " varchar (1200)," & colm_name8 & " varchar (1200)," & colm_name9 & " varchar (1200)," & colm_name10 & " varchar (1200)," & colm_name11 & " varchar (1200)," & colm_name12 & " varchar (1200)," & colm_name13 & " varchar (1200)," & colm_name14 & " varchar (1200)," & colm_name15 & " varchar (1200)," & colm_name16 & " varchar (1200)," & colm_name17 & " varchar (1200)," & colm_name18 & " varchar (1200)," & colm_name19 & " varchar (1200)," & colm_name20 & " varchar (1200)," & colm_name21 & " varchar (1200)," & colm_name22 & " varchar (1200)," & colm_name23 & " varchar (1200)," & colm_name24 & " varchar (1200)," & colm_name25 & " varchar (1200)," & colm_name26 & " varchar (1200)," & colm_name27 & " varchar (1200)," & colm_name28 & " varchar (1200)," & colm_name29 & " varchar (1200)," & colm_name30 & " varchar (1200)," & colm_name31 & " varchar (1200)," & colm_name32 & " varchar (1200)," & colm_name33 & " varchar (1200)," & colm_name34 & " varchar (1200)," & colm_name35 & " varchar (1200)," & colm_name36 & " varchar (1200)," & colm_name37 & " varchar (1200)," & colm_name38 & " varchar (1200)," & colm_name39 & " varchar (1200)," & colm_name40 & " varchar (1200), " & colm_name41 & " varchar (1200), " & colm_name42 & " varchar (1200), " & colm_name43 & " varchar (1200), " & colm_name44 & " varchar (1200), " & colm_name45 & " varchar (1200), " & colm_name46 & " varchar (1200), " & colm_name47 & " varchar (1200), " & colm_name48 & " varchar (1200), " & colm_name49 & " varchar (1200), " & colm_name50 & " varchar (1200), " & colm_name51 & " varchar (1200), " & colm_name52 & " varchar (1200), " & colm_name53 & " varchar (1200), " & colm_name54 & " varchar (1200), " & colm_name55 & " varchar (1200), " & colm_name56 & " varchar (1200), " & colm_name57 & " varchar (1200), " & colm_name58 & " varchar (1200), " & colm_name59 & " varchar (1200), " & colm_name60 & " varchar (1200), " & colm_name61 & " varchar (1200), " & colm_name62 & " varchar (1200), " & colm_name63 & " varchar (1200), " & colm_name64 & " varchar (1200), " & colm_name65 & " varchar (1200), " & colm_name66 & " varchar (1200), " & colm_name67 & " varchar (1200), " & colm_name68 & " varchar (1200), " & colm_name69 & " varchar (1200), " & colm_name70 & " varchar (1200), " & colm_name71 & " varchar (1200), " & colm_name72 & " varchar (1200), " & colm_name73 & " varchar (1200), " & colm_name74 & " varchar (1200), " & colm_name75 & " varchar (1200), " & colm_name76 & " varchar (1200), " & colm_name77 & " varchar (1200), " & colm_name78 & " varchar (1200), " & colm_name79 & " varchar (1200), " & colm_name80 & " varchar (1200), " & colm_name81 & " varchar (1200), " & colm_name82 & " varchar (1200), " & colm_name83 & " varchar (1200), " & colm_name84 & " varchar (1200), " & colm_name85 & " varchar (1200), " & colm_name86 & " varchar (1200), " & colm_name87 & " varchar (1200), " & colm_name88 & " varchar (1200), " & colm_name89 & " varchar (1200), " & colm_name90 & " varchar (1200), " & colm_name91 & " varchar (1200), " & colm_name92 & " varchar (1200), " & colm_name93 & " varchar (1200), " & colm_name94 & " varchar (1200), " & colm_name95 & " varchar (1200), " & colm_name96 & " varchar (1200), " & colm_name97 & " varchar (1200), " & colm_name98 & " varchar (1200), " & colm_name99 & " varchar (1200), " & colm_name100 & " varchar (1200), " & colm_name101 & " varchar (1200), " & colm_name102 & " varchar (1200), " & colm_name103 & " varchar (1200), " & colm_name104 & " varchar (1200), " & colm_name105 & " varchar (1200), " & colm_name106 & " varchar (1200), " & colm_name107 & " varchar (1200), " & colm_name108 & " varchar (1200), " & colm_name109 & " varchar (1200), " & colm_name110 & " varchar (1200), " & colm_name111 & " varchar (1200), " & colm_name112 & " varchar (1200), " & colm_name113 & " varchar (1200), " & colm_name114 & " varchar (1200), " & colm_name115 & " varchar (1200), " & colm_name116 & " varchar (1200), " & colm_name117 & " varchar (1200), " & colm_name118 & " varchar (1200), " & colm_name119 & " varchar (1200), " & colm_name120 & " varchar (1200), " & colm_name121 & " varchar (1200), " & colm_name122 & " varchar (1200), " & colm_name123 & " varchar (1200), " & colm_name124 & " varchar (1200), " & colm_name125 & " varchar (1200), " & colm_name126 & " varchar (1200), " & colm_name127 & " varchar (1200), " & colm_name128 & " varchar (1200), " & colm_name129 & " varchar (1200), " & colm_name130 & " varchar (1200), " & colm_name131 & " varchar (1200), " & colm_name132 & " varchar (1200), " & colm_name133 & " varchar (1200), " & colm_name134 & " varchar (1200), " & colm_name135 & " varchar (1200), " & colm_name136 & " varchar (1200), " & colm_name137 & " varchar (1200), " & colm_name138 & " varchar (1200), " & colm_name139 & " varchar (1200), " & colm_name140 & " varchar (1200)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            ' When tahdith_new is True the error is dropped with no message. Otherwise the
            ' server's text is shown under this caption. In both cases the method returns
            ' normally, so the caller cannot tell whether the columns were added.
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A3050")
        Finally
            ' Runs after success and failure alike, so the connection opened above is released on
            ' every call.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Single-column form of fixe_table27 that adds colm_name1 to table_name as varchar (1200). An
    ''' existing column makes SQL Server raise an error, which is shown or suppressed under the same
    ''' tahdith_new rule.
    ''' </summary>
    Public Sub fixe_tabler27(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            ' Each call opens its own connection from CSUD. SqlClient's connection pooling keeps
            ' the repeated open and close from re-establishing a physical connection each time.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            ' With table_name Items and colm_name1 note, the text becomes ALTER TABLE Items ADD
            ' note varchar (1200).
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (1200)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A3073")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (200) column, with the same statement shape and tahdith_new error rule as
    ''' fixe_tabler27; only the width and caption code differ. fixe_tabler32 builds the identical
    ''' statement but never shows an error.
    ''' </summary>
    Public Sub fixe_tabler28(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (200)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A4307")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (500) column and reports errors under the tahdith_new rule. fixe_tabler30
    ''' produces the same column but discards every error.
    ''' </summary>
    Public Sub fixe_tabler29(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (500)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A4105")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (50) column, the narrowest width any adder in this file uses. Values longer
    ''' than 50 characters written to it later are rejected by SQL Server rather than cut short.
    ''' </summary>
    Public Sub fixe_tabler36(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (50)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A5369")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (300) column, with the same connection handling and tahdith_new error rule
    ''' as the other reporting adders.
    ''' </summary>
    Public Sub fixe_tabler37(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (300)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A5370")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one column of SQL Server's image type, which holds binary data instead of text. It is
    ''' the only adder here that does not create a varchar column.
    ''' </summary>
    Public Sub fixe_tabler35(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " image"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            ' There is no tahdith_new check in this method, so calling it on a table that already
            ' has the column shows this message every time.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5158")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes colm_name1 from table_name with ALTER TABLE … drop column. SQL Server refuses when
    ''' the column does not exist or when a constraint or index still depends on it; that error
    ''' follows the tahdith_new rule, and the method returns either way.
    ''' </summary>
    Public Sub Delete_column01(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            ' Delete_column01("Items", "note") runs ALTER TABLE Items drop column note; the
            ' trailing empty string adds nothing to the text.
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " drop column " & colm_name1 & ""
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A5179")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Changes the type of an existing column. col_type is inserted verbatim, so it must be
    ''' complete SQL type text. For example, ra_table1("Items", "name", "varchar (500)") runs ALTER
    ''' TABLE Items ALTER COLUMN name varchar (500). Narrowing a column below the length of the data
    ''' it already holds makes SQL Server reject the change.
    ''' </summary>
    Public Sub ra_table1(ByVal table_name As String, ByVal colm_name As String, ByVal col_type As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
        ' Open is called before the Try here, unlike in the fixe_ methods. A connection failure is
        ' therefore thrown to the caller instead of being shown in a message box, and the Finally
        ' below does not run for it.
        oCmd.Connection.Open()
        Try
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ALTER COLUMN " & colm_name & " " & col_type & ""
            oTrans.CommandText = STRING_COMMAND
            ' Unless col_type spells out NULL or NOT NULL, SQL Server applies its default
            ' nullability to the altered column instead of keeping the old setting.
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors from the statement are always shown; this method has no tahdith_new check.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4661")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one varchar (500) column and ignores every failure. Because the Catch is empty, an
    ''' existing column, a missing table and a refused connection all end the same way, with no
    ''' message shown.
    ''' </summary>
    Public Sub fixe_tabler30(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (500)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Close still runs after the empty Catch, so a failed add does not leave the
            ' connection open.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (250) column and, like fixe_tabler30, ignores every failure. Calling it
    ''' when the column already exists therefore has no visible effect.
    ''' </summary>
    Public Sub fixe_tabler34(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (250)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (700) column and ignores every failure, in the same way as fixe_tabler30.
    ''' </summary>
    Public Sub fixe_tabler33(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (700)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same varchar (200) statement as fixe_tabler28, but its empty Catch discards every
    ''' error whatever tahdith_new holds.
    ''' </summary>
    Public Sub fixe_tabler32(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (200)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one varchar (110) column and reports failures under the tahdith_new rule.
    ''' </summary>
    Public Sub fixe_tabler31(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oTrans As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim STRING_COMMAND As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (110)"
            oTrans.CommandText = STRING_COMMAND
            oTrans.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, vbExclamation, "DorroRio - A4618")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the rows of table_name whose column t100 equals t101, writing 35 column/value pairs
    ''' in one statement. Each odd-numbered argument, t1, t3 … t69, is a column name, and the
    ''' even-numbered argument after it, t2, t4 … t70, is that column's new value. Column names and
    ''' t100 are pasted into the text; the values and t101 are sent as parameters.
    ''' </summary>
    Public Sub update_record45(ByVal table_name As String, ByVal t100 As String, ByVal t101 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                          ByVal t5 As String, ByVal t6 As String, _
                          ByVal t7 As String, ByVal t8 As String, _
                          ByVal t9 As String, ByVal t10 As String, _
                          ByVal t11 As String, ByVal t12 As String, _
                          ByVal t13 As String, ByVal t14 As String, _
                          ByVal t15 As String, ByVal t16 As String, _
                          ByVal t17 As String, ByVal t18 As String, _
                          ByVal t19 As String, ByVal t20 As String, _
                          ByVal t21 As String, ByVal t22 As String, _
                          ByVal t23 As String, ByVal t24 As String, _
                          ByVal t25 As String, ByVal t26 As String, _
                          ByVal t27 As String, ByVal t28 As String, _
                          ByVal t29 As String, ByVal t30 As String, _
                          ByVal t31 As String, ByVal t32 As String, _
                          ByVal t33 As String, ByVal t34 As String, _
                          ByVal t35 As String, ByVal t36 As String, _
                          ByVal t37 As String, ByVal t38 As String, _
                          ByVal t39 As String, ByVal t40 As String, _
                          ByVal t41 As String, ByVal t42 As String, _
                          ByVal t43 As String, ByVal t44 As String, _
                          ByVal t45 As String, ByVal t46 As String, _
                          ByVal t47 As String, ByVal t48 As String, _
                          ByVal t49 As String, ByVal t50 As String, _
                          ByVal t51 As String, ByVal t52 As String, _
                          ByVal t53 As String, ByVal t54 As String, _
                          ByVal t55 As String, ByVal t56 As String, _
                          ByVal t57 As String, ByVal t58 As String, _
                          ByVal t59 As String, ByVal t60 As String, _
                          ByVal t61 As String, ByVal t62 As String, _
                          ByVal t63 As String, ByVal t64 As String, _
                         ByVal t65 As String, ByVal t66 As String, _
                         ByVal t67 As String, ByVal t68 As String, _
                         ByVal t69 As String, ByVal t70 As String)
        ' oCmd is replaced again, and only its Connection is used. The command that actually runs
        ' is oCommand.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' With t1 = name, t2 = pen, t100 = id and t101 = 7, the statement begins update Items set
        ' name = @t2, and ends where id = @t101, with @t2 bound to pen and @t101 to 7. A Nothing
        ' column name concatenates as an empty string and leaves set  = @t2 in the text, which SQL
        ' Server rejects.
        Dim STRING_COMMAND As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70 where " & t100 & " = @t101"
        Dim oCommand As New SqlCommand(STRING_COMMAND, oCmd.Connection)
        ' If(x, "") turns a Nothing argument into an empty string, so a missing value is stored as
        ' '' and not as NULL. AddWithValue on a String infers an nvarchar parameter.
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        oCommand.Parameters.AddWithValue("@t8", If(t8, ""))
        oCommand.Parameters.AddWithValue("@t10", If(t10, ""))
        oCommand.Parameters.AddWithValue("@t12", If(t12, ""))
        oCommand.Parameters.AddWithValue("@t14", If(t14, ""))
        oCommand.Parameters.AddWithValue("@t16", If(t16, ""))
        oCommand.Parameters.AddWithValue("@t18", If(t18, ""))
        oCommand.Parameters.AddWithValue("@t20", If(t20, ""))
        oCommand.Parameters.AddWithValue("@t22", If(t22, ""))
        oCommand.Parameters.AddWithValue("@t24", If(t24, ""))
        oCommand.Parameters.AddWithValue("@t26", If(t26, ""))
        oCommand.Parameters.AddWithValue("@t28", If(t28, ""))
        oCommand.Parameters.AddWithValue("@t30", If(t30, ""))
        oCommand.Parameters.AddWithValue("@t32", If(t32, ""))
        oCommand.Parameters.AddWithValue("@t34", If(t34, ""))
        oCommand.Parameters.AddWithValue("@t36", If(t36, ""))
        oCommand.Parameters.AddWithValue("@t38", If(t38, ""))
        oCommand.Parameters.AddWithValue("@t40", If(t40, ""))
        oCommand.Parameters.AddWithValue("@t42", If(t42, ""))
        oCommand.Parameters.AddWithValue("@t44", If(t44, ""))
        oCommand.Parameters.AddWithValue("@t46", If(t46, ""))
        oCommand.Parameters.AddWithValue("@t48", If(t48, ""))
        oCommand.Parameters.AddWithValue("@t50", If(t50, ""))
        oCommand.Parameters.AddWithValue("@t52", If(t52, ""))
        oCommand.Parameters.AddWithValue("@t54", If(t54, ""))
        oCommand.Parameters.AddWithValue("@t56", If(t56, ""))
        oCommand.Parameters.AddWithValue("@t58", If(t58, ""))
        oCommand.Parameters.AddWithValue("@t60", If(t60, ""))
        oCommand.Parameters.AddWithValue("@t62", If(t62, ""))
        oCommand.Parameters.AddWithValue("@t64", If(t64, ""))
        oCommand.Parameters.AddWithValue("@t66", If(t66, ""))
        oCommand.Parameters.AddWithValue("@t68", If(t68, ""))
        oCommand.Parameters.AddWithValue("@t70", If(t70, ""))
        ' The where value follows the same Nothing-to-empty rule. Passing Nothing for t101
        ' therefore matches rows whose t100 column is the empty string, never rows where it is
        ' NULL.
        oCommand.Parameters.AddWithValue("@t101", If(t101, ""))
        Try
            ' In the update methods Open is inside the Try, so a connection failure is reported
            ' through the same message box as a failed statement.
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' This caption code is also used by update_record16, update_record46 and
            ' update_record41, so the caption alone does not show which of them failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3043")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets column t3 to t4 in the rows whose column t1 equals t2.
    ''' </summary>
    Public Sub update_record16(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' update_record16("Items", "id", "7", "name", "pen") builds update Items set name = @t4
        ' where id = @t2, binding @t4 to pen and @t2 to 7. Every row with id 7 changes, and the
        ' number of affected rows is not returned.
        Dim STRING_COMMAND As String = "update " & table_name & " set " & t3 & " = @t4 where " & t1 & " = @t2"
        Dim oCommand As New SqlCommand(STRING_COMMAND, oCmd.Connection)
        ' SqlClient matches parameters by name, so adding @t4 before @t2 has no effect on the
        ' result.
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3043")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as update_record16 with two column/value pairs: t3 = t4 and t5 = t6.
    ''' </summary>
    Public Sub update_record46(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Both assignments are in one statement, so in each matching row either both columns
        ' change or neither does.
        Dim STRING_COMMAND As String = "update " & table_name & " set " & t3 & " = @t4, " & t5 & " = @t6 where " & t1 & " = @t2"
        Dim oCommand As New SqlCommand(STRING_COMMAND, oCmd.Connection)
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3043")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes 40 column/value pairs, t1 = t2 through t79 = t80. The statement has no where clause,
    ''' so every row of table_name receives the same values. On an empty table it succeeds and
    ''' changes nothing.
    ''' </summary>
    Public Sub update_record41(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                          ByVal t7 As String, ByVal t8 As String, _
                          ByVal t9 As String, ByVal t10 As String, _
                          ByVal t11 As String, ByVal t12 As String, _
                          ByVal t13 As String, ByVal t14 As String, _
                          ByVal t15 As String, ByVal t16 As String, _
                          ByVal t17 As String, ByVal t18 As String, _
                          ByVal t19 As String, ByVal t20 As String, _
                          ByVal t21 As String, ByVal t22 As String, _
                          ByVal t23 As String, ByVal t24 As String, _
                          ByVal t25 As String, ByVal t26 As String, _
                          ByVal t27 As String, ByVal t28 As String, _
                          ByVal t29 As String, ByVal t30 As String, _
                          ByVal t31 As String, ByVal t32 As String, _
                          ByVal t33 As String, ByVal t34 As String, _
                          ByVal t35 As String, ByVal t36 As String, _
                          ByVal t37 As String, ByVal t38 As String, _
                          ByVal t39 As String, ByVal t40 As String, _
                          ByVal t41 As String, ByVal t42 As String, _
                          ByVal t43 As String, ByVal t44 As String, _
                          ByVal t45 As String, ByVal t46 As String, _
                          ByVal t47 As String, ByVal t48 As String, _
                          ByVal t49 As String, ByVal t50 As String, _
                          ByVal t51 As String, ByVal t52 As String, _
                          ByVal t53 As String, ByVal t54 As String, _
                          ByVal t55 As String, ByVal t56 As String, _
                          ByVal t57 As String, ByVal t58 As String, _
                          ByVal t59 As String, ByVal t60 As String, _
                          ByVal t61 As String, ByVal t62 As String, _
                          ByVal t63 As String, ByVal t64 As String, _
                         ByVal t65 As String, ByVal t66 As String, _
                         ByVal t67 As String, ByVal t68 As String, _
                         ByVal t69 As String, ByVal t70 As String, _
                         ByVal t71 As String, ByVal t72 As String, _
                         ByVal t73 As String, ByVal t74 As String, _
                         ByVal t75 As String, ByVal t76 As String, _
                         ByVal t77 As String, ByVal t78 As String, _
                         ByVal t79 As String, ByVal t80 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Uses the same pairing as update_record45: odd arguments become column names and even
        ' ones become @t parameters. For instance, t79 = total and t80 = 12 append , total = @t80
        ' with @t80 bound to 12.
        Dim STRING_COMMAND As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70," & t71 & " = @t72," & t73 & " = @t74," & t75 & " = @t76," & t77 & " = @t78," & t79 & " = @t80"
        Dim oCommand As New SqlCommand(STRING_COMMAND, oCmd.Connection)
        ' There is exactly one AddWithValue call for each @t placeholder in the text. Adding a
        ' pair to the statement without its parameter makes the server reject the command because
        ' of an undeclared variable.
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        oCommand.Parameters.AddWithValue("@t8", If(t8, ""))
        oCommand.Parameters.AddWithValue("@t10", If(t10, ""))
        oCommand.Parameters.AddWithValue("@t12", If(t12, ""))
        oCommand.Parameters.AddWithValue("@t14", If(t14, ""))
        oCommand.Parameters.AddWithValue("@t16", If(t16, ""))
        oCommand.Parameters.AddWithValue("@t18", If(t18, ""))
        oCommand.Parameters.AddWithValue("@t20", If(t20, ""))
        oCommand.Parameters.AddWithValue("@t22", If(t22, ""))
        oCommand.Parameters.AddWithValue("@t24", If(t24, ""))
        oCommand.Parameters.AddWithValue("@t26", If(t26, ""))
        oCommand.Parameters.AddWithValue("@t28", If(t28, ""))
        oCommand.Parameters.AddWithValue("@t30", If(t30, ""))
        oCommand.Parameters.AddWithValue("@t32", If(t32, ""))
        oCommand.Parameters.AddWithValue("@t34", If(t34, ""))
        oCommand.Parameters.AddWithValue("@t36", If(t36, ""))
        oCommand.Parameters.AddWithValue("@t38", If(t38, ""))
        oCommand.Parameters.AddWithValue("@t40", If(t40, ""))
        oCommand.Parameters.AddWithValue("@t42", If(t42, ""))
        oCommand.Parameters.AddWithValue("@t44", If(t44, ""))
        oCommand.Parameters.AddWithValue("@t46", If(t46, ""))
        oCommand.Parameters.AddWithValue("@t48", If(t48, ""))
        oCommand.Parameters.AddWithValue("@t50", If(t50, ""))
        oCommand.Parameters.AddWithValue("@t52", If(t52, ""))
        oCommand.Parameters.AddWithValue("@t54", If(t54, ""))
        oCommand.Parameters.AddWithValue("@t56", If(t56, ""))
        oCommand.Parameters.AddWithValue("@t58", If(t58, ""))
        oCommand.Parameters.AddWithValue("@t60", If(t60, ""))
        oCommand.Parameters.AddWithValue("@t62", If(t62, ""))
        oCommand.Parameters.AddWithValue("@t64", If(t64, ""))
        oCommand.Parameters.AddWithValue("@t66", If(t66, ""))
        oCommand.Parameters.AddWithValue("@t68", If(t68, ""))
        oCommand.Parameters.AddWithValue("@t70", If(t70, ""))
        oCommand.Parameters.AddWithValue("@t72", If(t72, ""))
        oCommand.Parameters.AddWithValue("@t74", If(t74, ""))
        oCommand.Parameters.AddWithValue("@t76", If(t76, ""))
        oCommand.Parameters.AddWithValue("@t78", If(t78, ""))
        oCommand.Parameters.AddWithValue("@t80", If(t80, ""))
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3043")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Smaller form of update_record41 with 24 column/value pairs, t1 = t2 through t47 = t48. It
    ''' also has no where clause, so all rows of table_name receive the same values. Its errors
    ''' carry a caption code of their own.
    ''' </summary>
    Public Sub update_recordrr1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                            ByVal t7 As String, ByVal t8 As String, _
                            ByVal t9 As String, ByVal t10 As String, _
                            ByVal t11 As String, ByVal t12 As String, _
                            ByVal t13 As String, ByVal t14 As String, _
                            ByVal t15 As String, ByVal t16 As String, _
                            ByVal t17 As String, ByVal t18 As String, _
                            ByVal t19 As String, ByVal t20 As String, _
                            ByVal t21 As String, ByVal t22 As String, _
                            ByVal t23 As String, ByVal t24 As String, _
                            ByVal t25 As String, ByVal t26 As String, _
                            ByVal t27 As String, ByVal t28 As String, _
                            ByVal t29 As String, ByVal t30 As String, _
                            ByVal t31 As String, ByVal t32 As String, _
                            ByVal t33 As String, ByVal t34 As String, _
                            ByVal t35 As String, ByVal t36 As String, _
                            ByVal t37 As String, ByVal t38 As String, _
                            ByVal t39 As String, ByVal t40 As String, _
                            ByVal t41 As String, ByVal t42 As String, _
                            ByVal t43 As String, ByVal t44 As String, _
                            ByVal t45 As String, ByVal t46 As String, _
                            ByVal t47 As String, ByVal t48 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' 24 pairs give 24 placeholders, @t2 through @t48 in steps of two, and each is bound
        ' exactly once below.
        Dim STRING_COMMAND As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48"
        Dim oCommand As New SqlCommand(STRING_COMMAND, oCmd.Connection)
        ' As in the other update methods, Nothing values become empty strings before binding.
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        oCommand.Parameters.AddWithValue("@t8", If(t8, ""))
        oCommand.Parameters.AddWithValue("@t10", If(t10, ""))
        oCommand.Parameters.AddWithValue("@t12", If(t12, ""))
        oCommand.Parameters.AddWithValue("@t14", If(t14, ""))
        oCommand.Parameters.AddWithValue("@t16", If(t16, ""))
        oCommand.Parameters.AddWithValue("@t18", If(t18, ""))
        oCommand.Parameters.AddWithValue("@t20", If(t20, ""))
        oCommand.Parameters.AddWithValue("@t22", If(t22, ""))
        oCommand.Parameters.AddWithValue("@t24", If(t24, ""))
        oCommand.Parameters.AddWithValue("@t26", If(t26, ""))
        oCommand.Parameters.AddWithValue("@t28", If(t28, ""))
        oCommand.Parameters.AddWithValue("@t30", If(t30, ""))
        oCommand.Parameters.AddWithValue("@t32", If(t32, ""))
        oCommand.Parameters.AddWithValue("@t34", If(t34, ""))
        oCommand.Parameters.AddWithValue("@t36", If(t36, ""))
        oCommand.Parameters.AddWithValue("@t38", If(t38, ""))
        oCommand.Parameters.AddWithValue("@t40", If(t40, ""))
        oCommand.Parameters.AddWithValue("@t42", If(t42, ""))
        oCommand.Parameters.AddWithValue("@t44", If(t44, ""))
        oCommand.Parameters.AddWithValue("@t46", If(t46, ""))
        oCommand.Parameters.AddWithValue("@t48", If(t48, ""))
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' After the message the method returns normally, so the caller cannot tell a failed
            ' update from a successful one.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3070")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Module
