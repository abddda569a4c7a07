' Creates SQL Server tables with fixed column layouts, updates rows by column names given as
' strings, and runs batch passes that read a whole table and write derived values back row by row.
' Each helper builds a new SqlConnection from CSUD, stores it on the shared oCmd, runs one
' command, and closes it in Finally. Failures only show a message box with a code; nothing is
' returned or rethrown. The batch passes fill shared adapters, data sets and counters such as
' data_set1, kk1 and data_set300, and then call an update helper for each row, so every row update
' opens and closes its own connection.
Imports System.Data.SqlClient

Partial Module Module3


    ''' <summary>
    ''' Creates table_name with an identity serial primary key and columns taa01 to taa100. All of
    ''' them are varchar(1200) except taa65, which is int. The name is spliced into the text as is,
    ''' so it must be a valid identifier. If the table already exists, CREATE fails and R1000 is
    ''' shown.
    ''' </summary>
    Public Sub insert_table_lib27(ByVal table_name As String)

        ' oCmd only carries the connection here. cmd1 is bound to that same connection object, so
        ' opening oCmd.Connection is what opens cmd1's connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 int,taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            cmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1000")
        Finally
            ' This runs even when Open threw. Closing a SqlConnection that never opened raises no
            ' exception.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets column t1 to t2 and column t3 to t4 on every row where column t5 equals t6. If no row
    ''' matches, nothing changes and no error is shown.
    ''' </summary>
    Public Sub update_record_bi(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String _
                           , ByVal t3 As String, ByVal t4 As String _
                           , ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Table and column names are concatenated into the SQL, while values go through
        ' parameters. For example, ("bill2","a","x","b","y","serial","5") gives "update bill2 set
        ' a = @v1,b = @v2 where serial = @v3".
        Dim kode As String = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2 where " & t5 & " = @v3"

        Dim cmd1 As New SqlCommand(kode, oCmd.Connection)
        ' If(t2, "") turns Nothing into an empty string. A null argument therefore writes "" and
        ' never NULL, and a null key matches only rows holding "".
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1044")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as update_record_bi with a third column. Name/value pairs come first and the key column
    ''' t7 with value t8 comes last, which is the reverse of update_record19.
    ''' </summary>
    Public Sub update_record_3c(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String _
                           , ByVal t3 As String, ByVal t4 As String _
                           , ByVal t5 As String, ByVal t6 As String _
                           , ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim kode As String = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2," & t5 & " = @v3 where " & t7 & " = @v4"

        Dim cmd1 As New SqlCommand(kode, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        cmd1.Parameters.AddWithValue("@v4", If(t8, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5275")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For each strmov row, looks up treetable1 rows whose mcom equals the row's strmov5 and copies
    ''' mname, mnumber and trem1 into strmov14, strmov12 and strmov13. The copy is keyed by the
    ''' row's serial.
    ''' </summary>
    Public Sub fix_stmov()
        Dim mm1 As String
        Dim mm7, mm12, mm13, mm14 As String

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' Outer rows use the *1 adapter, set and counter, and the inner lookup uses the *2
            ' ones, so the lookup never replaces the set the loop is walking.
            strSQL1 = "select * from strmov order by strmov1,strmov5"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' An empty strmov table leaves through Exit Sub, which is inside the Try, so no lookup
            ' or update runs.
            If kk1 < 0 Then Exit Sub
            For m As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(m)
                ' These Items are assigned to String variables. A NULL in serial, strmov5, mname,
                ' mnumber or trem1 throws on conversion, and the Catch shows A2812. The remaining
                ' rows are then skipped, but rows already updated keep their new values.
                mm7 = data_row1.Item("serial")
                mm1 = data_row1.Item("strmov5")
                strSQL2 = "select * from treetable1 where mcom = @mcom"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", If(mm1, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' When no treetable1 row has this mcom, the strmov row is left unchanged.
                If kk2 < 0 Then Continue For
                ' When several treetable1 rows share the mcom, the last one returned is the one
                ' copied.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                mm12 = data_row2.Item("mname")
                mm13 = data_row2.Item("mnumber")
                mm14 = data_row2.Item("trem1")
                ' update_record19 takes the key first. This builds "update strmov set strmov14 =
                ' @v1 ,strmov12 = @v2,strmov13 = @v3 where serial = @v4" with mname, mnumber,
                ' trem1 and the serial.
                update_record19("strmov", "serial", mm7, "strmov14", mm12, "strmov12", mm13, "strmov13", mm14)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2812")
        End Try
    End Sub

    Public Sub update_record19(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String _
                           , ByVal t3 As String, ByVal t4 As String _
                           , ByVal t5 As String, ByVal t6 As String _
                           , ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim kode As String = "update " & table_name & " set " & t3 & " = @v1 ," & t5 & " = @v2," _
      & t7 & " = @v3 where " & t1 & " = @v4"
        Dim cmd1 As New SqlCommand(kode, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t6, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t8, ""))
        ' @v4 is added last but binds the WHERE value. Parameters match by name, so the order of
        ' adding them does not matter.
        cmd1.Parameters.AddWithValue("@v4", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2811")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub update_record48(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String _
                           , ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim kode As String = "update " & table_name & " set " & t3 & " = @v1 where " & t1 & " = @v2"
        Dim cmd1 As New SqlCommand(kode, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Uses the same code as update_record19, so A2811 alone does not show which of the two
            ' helpers failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2811")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same SQL shape as update_record19, with the key column and value passed
    ''' separately as tt1 and tt2 ahead of the three name/value pairs.
    ''' </summary>
    Public Sub update_record49(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String _
                          , ByVal t1 As String, ByVal t2 As String _
                         , ByVal t3 As String, ByVal t4 As String _
                   , ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim kode As String = "update " & table_name & " set " & t1 & " = @v1 ," & t3 & " = @v2," & t5 & " = @v3" _
                       & " where " & tt1 & " = @v4"
        Dim cmd1 As New SqlCommand(kode, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        cmd1.Parameters.AddWithValue("@v4", If(tt2, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4873")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with serial, an int taa01, and taa02 to taa30 as nullable varchar(1200).
    ''' A failure, for example when the table exists, shows A4083.
    ''' </summary>
    Public Sub insert_table231_3(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int," _
            & "taa02 varchar (1200),taa03 varchar (1200)," _
            & "taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200)," _
                & "taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200)," _
            & "taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200)," _
                                        & "taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200)," _
                                        & "taa23 varchar (1200) ,taa24 varchar (1200) ," _
                                        & "taa25 varchar (1200) ,taa26 varchar (1200) ,taa27 varchar (1200) ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200))"
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4083")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same layout idea with only ten data columns. taa02 and taa03 are declared not null, so any
    ''' later insert into this table must supply both or it is rejected.
    ''' </summary>
    Public Sub insert_table231_4(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int," _
            & "taa02 varchar (1200) not null,taa03 varchar (1200) not null," _
            & "taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200)," _
            & "taa09 varchar (1200),taa10 varchar (1200))"
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4084")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with serial, uname, and varchar(200) columns named bas291 through bas600,
    ''' which is 310 numbered columns. Their numbering starts at 291, so a name such as bas376 only
    ''' exists here if it falls in that range.
    ''' </summary>
    Public Sub insert_table70(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, uname varchar(200)," _
                & "bas291 varchar(200),bas292 varchar(200),bas293 varchar(200),bas294 varchar(200),bas295 varchar(200),bas296 varchar(200),bas297 varchar(200),bas298 varchar(200),bas299 varchar(200),bas300 varchar(200)," _
                & "bas301 varchar(200),bas302 varchar(200),bas303 varchar(200),bas304 varchar(200),bas305 varchar(200),bas306 varchar(200),bas307 varchar(200),bas308 varchar(200),bas309 varchar(200),bas310 varchar(200)," _
                & "bas311 varchar(200),bas312 varchar(200),bas313 varchar(200),bas314 varchar(200),bas315 varchar(200),bas316 varchar(200),bas317 varchar(200),bas318 varchar(200),bas319 varchar(200),bas320 varchar(200)," _
                & "bas321 varchar(200),bas322 varchar(200),bas323 varchar(200),bas324 varchar(200),bas325 varchar(200),bas326 varchar(200),bas327 varchar(200),bas328 varchar(200),bas329 varchar(200),bas330 varchar(200)," _
                & "bas331 varchar(200),bas332 varchar(200),bas333 varchar(200),bas334 varchar(200),bas335 varchar(200),bas336 varchar(200),bas337 varchar(200),bas338 varchar(200),bas339 varchar(200),bas340 varchar(200)," _
                & "bas341 varchar(200),bas342 varchar(200),bas343 varchar(200),bas344 varchar(200),bas345 varchar(200),bas346 varchar(200),bas347 varchar(200),bas348 varchar(200),bas349 varchar(200),bas350 varchar(200)," _
                & "bas351 varchar(200),bas352 varchar(200),bas353 varchar(200),bas354 varchar(200),bas355 varchar(200),bas356 varchar(200),bas357 varchar(200),bas358 varchar(200),bas359 varchar(200),bas360 varchar(200)," _
                & "bas361 varchar(200),bas362 varchar(200),bas363 varchar(200),bas364 varchar(200),bas365 varchar(200),bas366 varchar(200),bas367 varchar(200),bas368 varchar(200),bas369 varchar(200),bas370 varchar(200)," _
                & "bas371 varchar(200),bas372 varchar(200),bas373 varchar(200),bas374 varchar(200),bas375 varchar(200),bas376 varchar(200),bas377 varchar(200),bas378 varchar(200),bas379 varchar(200),bas380 varchar(200)," _
                & "bas381 varchar(200),bas382 varchar(200),bas383 varchar(200),bas384 varchar(200),bas385 varchar(200),bas386 varchar(200),bas387 varchar(200),bas388 varchar(200),bas389 varchar(200),bas390 varchar(200)," _
                & "bas391 varchar(200),bas392 varchar(200),bas393 varchar(200),bas394 varchar(200),bas395 varchar(200),bas396 varchar(200),bas397 varchar(200),bas398 varchar(200),bas399 varchar(200),bas400 varchar(200)," _
                & "bas401 varchar(200),bas402 varchar(200),bas403 varchar(200),bas404 varchar(200),bas405 varchar(200),bas406 varchar(200),bas407 varchar(200),bas408 varchar(200),bas409 varchar(200),bas410 varchar(200)," _
                & "bas411 varchar(200),bas412 varchar(200),bas413 varchar(200),bas414 varchar(200),bas415 varchar(200),bas416 varchar(200),bas417 varchar(200),bas418 varchar(200),bas419 varchar(200),bas420 varchar(200)," _
                & "bas421 varchar(200),bas422 varchar(200),bas423 varchar(200),bas424 varchar(200),bas425 varchar(200),bas426 varchar(200),bas427 varchar(200),bas428 varchar(200),bas429 varchar(200),bas430 varchar(200)," _
                & "bas431 varchar(200),bas432 varchar(200),bas433 varchar(200),bas434 varchar(200),bas435 varchar(200),bas436 varchar(200),bas437 varchar(200),bas438 varchar(200),bas439 varchar(200),bas440 varchar(200)," _
                & "bas441 varchar(200),bas442 varchar(200),bas443 varchar(200),bas444 varchar(200),bas445 varchar(200),bas446 varchar(200),bas447 varchar(200),bas448 varchar(200),bas449 varchar(200),bas450 varchar(200)," _
                & "bas451 varchar(200),bas452 varchar(200),bas453 varchar(200),bas454 varchar(200),bas455 varchar(200),bas456 varchar(200),bas457 varchar(200),bas458 varchar(200),bas459 varchar(200),bas460 varchar(200)," _
                & "bas461 varchar(200),bas462 varchar(200),bas463 varchar(200),bas464 varchar(200),bas465 varchar(200),bas466 varchar(200),bas467 varchar(200),bas468 varchar(200),bas469 varchar(200),bas470 varchar(200)," _
                & "bas471 varchar(200),bas472 varchar(200),bas473 varchar(200),bas474 varchar(200),bas475 varchar(200),bas476 varchar(200),bas477 varchar(200),bas478 varchar(200),bas479 varchar(200),bas480 varchar(200)," _
                & "bas481 varchar(200),bas482 varchar(200),bas483 varchar(200),bas484 varchar(200),bas485 varchar(200),bas486 varchar(200),bas487 varchar(200),bas488 varchar(200),bas489 varchar(200),bas490 varchar(200)," _
                & "bas491 varchar(200),bas492 varchar(200),bas493 varchar(200),bas494 varchar(200),bas495 varchar(200),bas496 varchar(200),bas497 varchar(200),bas498 varchar(200),bas499 varchar(200),bas500 varchar(200)," _
                & "bas501 varchar(200),bas502 varchar(200),bas503 varchar(200),bas504 varchar(200),bas505 varchar(200),bas506 varchar(200),bas507 varchar(200),bas508 varchar(200),bas509 varchar(200),bas510 varchar(200)," _
                & "bas511 varchar(200),bas512 varchar(200),bas513 varchar(200),bas514 varchar(200),bas515 varchar(200),bas516 varchar(200),bas517 varchar(200),bas518 varchar(200),bas519 varchar(200),bas520 varchar(200)," _
                & "bas521 varchar(200),bas522 varchar(200),bas523 varchar(200),bas524 varchar(200),bas525 varchar(200),bas526 varchar(200),bas527 varchar(200),bas528 varchar(200),bas529 varchar(200),bas530 varchar(200)," _
                & "bas531 varchar(200),bas532 varchar(200),bas533 varchar(200),bas534 varchar(200),bas535 varchar(200),bas536 varchar(200),bas537 varchar(200),bas538 varchar(200),bas539 varchar(200),bas540 varchar(200)," _
                & "bas541 varchar(200),bas542 varchar(200),bas543 varchar(200),bas544 varchar(200),bas545 varchar(200),bas546 varchar(200),bas547 varchar(200),bas548 varchar(200),bas549 varchar(200),bas550 varchar(200)," _
                & "bas551 varchar(200),bas552 varchar(200),bas553 varchar(200),bas554 varchar(200),bas555 varchar(200),bas556 varchar(200),bas557 varchar(200),bas558 varchar(200),bas559 varchar(200),bas560 varchar(200)," _
                & "bas561 varchar(200),bas562 varchar(200),bas563 varchar(200),bas564 varchar(200),bas565 varchar(200),bas566 varchar(200),bas567 varchar(200),bas568 varchar(200),bas569 varchar(200),bas570 varchar(200)," _
                & "bas571 varchar(200),bas572 varchar(200),bas573 varchar(200),bas574 varchar(200),bas575 varchar(200),bas576 varchar(200),bas577 varchar(200),bas578 varchar(200),bas579 varchar(200),bas580 varchar(200)," _
                & "bas581 varchar(200),bas582 varchar(200),bas583 varchar(200),bas584 varchar(200),bas585 varchar(200),bas586 varchar(200),bas587 varchar(200),bas588 varchar(200),bas589 varchar(200),bas590 varchar(200)," _
                & "bas591 varchar(200),bas592 varchar(200),bas593 varchar(200),bas594 varchar(200),bas595 varchar(200),bas596 varchar(200),bas597 varchar(200),bas598 varchar(200),bas599 varchar(200),bas600 varchar(200))"

            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4118")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks bill2 in bnumber order and sets bill45 to "1" on the first row of each run of equal
    ''' bill numbers and "0" on the rows after it. For example, bnumbers 5, 5, 7 give bill45 values
    ''' 1, 0, 1.
    ''' </summary>
    Public Sub up_bill2() ' Bill No 
        Dim mm7, mm8 As String

        Try
            strSQL300 = "select * from bill2 order by bnumber"
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)

            ' An empty bill2 gives kk300 = -1, so the loop body never runs.
            kk300 = data_set300.Tables(0).Rows.Count - 1

            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                ' The row's serial is the key passed to update_record43 together with the table,
                ' the bill45 column and the flag.
                ser = data_row300.Item("serial")

                If rr = 0 Then
                    ' Val parses the leading number into a Double, which is then stored as text.
                    ' Values such as "012" and "12" both become "12" and count as the same bill,
                    ' and non-numeric text becomes "0".
                    mm7 = Val(data_row300.Item("bnumber"))
                    ' mm8 holds the number of the previous row. The comparisons below only work
                    ' because the rows arrive sorted, so equal numbers sit next to each other.
                    mm8 = mm7
                    update_record43("bill2", "bill45", "1", "serial", ser)
                Else
                    mm7 = Val(data_row300.Item("bnumber"))
                    ' The strings compared are Val results, not the raw column text, so the
                    ' grouping follows numeric value.
                    If mm8 = mm7 Then
                        update_record43("bill2", "bill45", "0", "serial", ser)
                    ElseIf mm8 <> mm7 Then
                        mm8 = mm7
                        update_record43("bill2", "bill45", "1", "serial", ser)
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4147")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the currency whose cname equals bas42 and passes that row's unite value to
    ''' update_record15 for basics1 and bas376.
    ''' </summary>
    Public Sub up_bisec_a()
        ' update currency name from tble CURRENCY

        Try
            strSQL1 = "select * from currency where cname = @cname"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' Concatenating with "" turns a Nothing bas42 into an empty string, so the parameter
            ' always has a value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@cname", bas42 & "")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No matching currency means nothing is written. If several rows match, the last one
            ' returned supplies unite.
            If kk1 < 0 Then

            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)
                update_record15("basics1", "bas376", data_row1.Item("unite"))

            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4196")
        End Try
    End Sub

    ''' <summary>
    ''' For each bond1 row, finds the currency whose cname equals the row's bal1 and passes its
    ''' unite value to update_record43 as bon12, keyed by the row's serial.
    ''' </summary>
    Public Sub up_bond1_b()
        Dim xx As String
        Try

            strSQL300 = "select * from bond1 order by bnumber"
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)

            kk300 = data_set300.Tables(0).Rows.Count - 1

            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                ser = data_row300.Item("serial")
                ' bal1 is assigned to a String. A NULL there throws on conversion, the Catch shows
                ' A4198, and the remaining rows are not processed.
                xx = data_row300.Item("bal1")

                ' The per-row lookup uses the *1 adapter and set, while the loop walks
                ' data_set300, so the lookup does not replace the rows being iterated.
                strSQL1 = "select * from currency where cname = @cname"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@cname", If(xx, ""))
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' Bonds whose bal1 matches no currency are left unchanged, and the loop moves on
                ' to the next row.
                If kk1 < 0 Then

                Else
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    update_record43("bond1", "bon12", data_row1.Item("unite"), "serial", ser)

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4198")
        End Try
    End Sub

End Module
