' Builds a form that sets up a new numbered record or reloads an existing one, and keeps two grids
' numbered. On load it styles both toolbars and builds HDateSequence. It then sets mt_abd and
' either clears the form through ToolStripButton1_Click or passes the number in i_contract to
' lod_card. Clearing proposes the next number from drarador012, refills five combo boxes with
' column values from drarador012, and loads DataGridView1 and DataGridView2 from drarador013 rows
' matched on a fixed category text and mt_abd. Both grids keep a running serial in column 0,
' renumbered on edits and row removals, with the shared flag oig pausing renumbering while the
' grids are cleared.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form149
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label

    ''' <summary>
    ''' Colour table shared by both toolbar renderers; Load casts it to ProfessionalColorTable, so
    ''' MenuColoring has to derive from that class or the cast fails at run time.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each query builds a new adapter and DataSet in these fields, so they hold only the latest
    ''' result: set 2 serves numbering and ComboBox1, set 3 the other lists and grids, set 4 the
    ''' photo lookup.
    ''' </summary>
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_set3 As DataSet
    Private data_set2 As DataSet
    Private data_set4 As DataSet
    Private data_row3 As DataRow
    Private data_row2 As DataRow

    ''' <summary>
    ''' Row count minus one of the latest query, so an empty result gives -1 and the "For g = 0 To
    ''' kk" loops run zero times.
    ''' </summary>
    Dim kk3, kk2 As Integer
    Dim strSQL3, strSQL2, strSQL4 As String
    ''' <summary>
    ''' r1_n1 and r1_n2 hold the current and previous value while a combo list is filled, and nnb
    ''' holds the proposed record number; mat_name1 and mat_name2 are the category texts used to
    ''' select grid rows.
    ''' </summary>
    Dim nnb, r1_n1, r1_n2, mat_name1,
        mat_name2 As String
    ''' <summary>
    ''' cr11 and cr12 are set by lap_datagridveiw1 and lap_datagridveiw2 to the index of the last
    ''' filled row, r1_mi and r1_mii are the serials written to column 0, and oig = 1 turns on
    ''' renumbering when rows are removed.
    ''' </summary>
    Dim r1_mi, r1_mii, oig, cr11, cr12 As Integer
    Public now_count As String
    Dim dooa As Integer
    ''' <summary>
    ''' Built once in Load as twelve-character blocks joined with no separator; each block is
    ''' labelled with a year in its trailing comment.
    ''' </summary>
    Dim HDateSequence As String ' تواريخ هحري
    Private Sub Form149_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Both toolstrips get renderers built from the same mnuColoring table, so they share one
        ' colour scheme.
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(DirectCast(mnuColoring, ProfessionalColorTable))
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(DirectCast(mnuColoring, ProfessionalColorTable))
        ' HDateSequence starts as Nothing, and VB string concatenation treats Nothing as empty, so
        ' the first += yields just this block.
        HDateSequence += "111010010011" '       1390
        HDateSequence += "011101001001" '       1391
        HDateSequence += "011101100100" '       1392
        HDateSequence += "101101101010" '       1393
        HDateSequence += "010101110101" '       1394
        HDateSequence += "010010110110" '       1395
        HDateSequence += "101001010110" '       1396
        HDateSequence += "101101001010" '       1397
        HDateSequence += "110110100100" '       1398
        HDateSequence += "110111010010" '       1399
        ' Blocks run in ascending order of their labelled years with a fixed width of twelve, so
        ' the block labelled Y starts at character (Y − 1390) × 12; for example, the one labelled
        ' 1400 starts at character 120.
        HDateSequence += "010111011001" '       1400
        HDateSequence += "001011011100" '       1401
        HDateSequence += "100101011101" '       1402
        HDateSequence += "010010101101" '       1403
        HDateSequence += "101001010101" '       1404
        HDateSequence += "101101001010" '       1405
        HDateSequence += "101101101001" '       1406
        HDateSequence += "010101110100" '       1407
        HDateSequence += "100101110110" '       1408
        HDateSequence += "010010110111" '       1409
        HDateSequence += "001001010111" '       1410
        HDateSequence += "010100101011" '       1411
        HDateSequence += "011010010101" '       1412
        HDateSequence += "011011001010" '       1413
        HDateSequence += "101011010101" '       1414
        HDateSequence += "010101011011" '       1415
        HDateSequence += "001001011101" '       1416
        HDateSequence += "100100101101" '       1417
        HDateSequence += "110010010101" '       1418
        HDateSequence += "110101001010" '       1419
        HDateSequence += "111010100101" '       1420
        HDateSequence += "011011010010" '       1421
        HDateSequence += "101011010101" '       1422
        HDateSequence += "010101011010" '       1423
        HDateSequence += "101010101011" '       1424
        HDateSequence += "010101001011" '       1425
        HDateSequence += "011010100101" '       1426
        HDateSequence += "011101010010" '       1427
        HDateSequence += "101110101001" '       1428
        HDateSequence += "001101110100" '       1429
        HDateSequence += "101010110110" '       1430
        HDateSequence += "010101010110" '       1431
        HDateSequence += "101010101010" '       1432
        HDateSequence += "110101010010" '       1433
        HDateSequence += "110110101001" '       1434
        HDateSequence += "010111010100" '       1435
        HDateSequence += "101011101010" '       1436
        HDateSequence += "010011011101" '       1437
        HDateSequence += "001001101110" '       1438
        HDateSequence += "100100101110" '       1439
        HDateSequence += "101010100110" '       1440
        HDateSequence += "110101010100" '       1441
        HDateSequence += "110110101010" '       1442
        HDateSequence += "010110110101" '       1443
        HDateSequence += "001010110110" '       1444
        HDateSequence += "100100110111" '       1445
        HDateSequence += "010010011011" '       1446
        HDateSequence += "101001001011" '       1447
        HDateSequence += "101100100101" '       1448
        HDateSequence += "101101010100" '       1449
        HDateSequence += "101101101010" '       1450
        HDateSequence += "010101101101" '       1451
        HDateSequence += "010010101101" '       1452
        HDateSequence += "101001010101" '       1453
        HDateSequence += "110100100101" '       1454
        HDateSequence += "111010010010" '       1455
        HDateSequence += "111011001001" '       1456
        HDateSequence += "011011010100" '       1457
        HDateSequence += "101011101010" '       1458
        HDateSequence += "010101101011" '       1459
        HDateSequence += "010010101011" '       1460
        HDateSequence += "011010010101" '       1461
        HDateSequence += "101101001001" '       1462
        HDateSequence += "101110100100" '       1463
        HDateSequence += "101110110010" '       1464
        HDateSequence += "010110110101" '       1465
        HDateSequence += "001010111010" '       1466
        HDateSequence += "100101011011" '       1467
        HDateSequence += "010010101011" '       1468
        HDateSequence += "010101010101" '       1469
        HDateSequence += "011010110010" '       1470
        HDateSequence += "011011011001" '       1471
        HDateSequence += "001011101100" '       1472
        HDateSequence += "100101101110" '       1473
        HDateSequence += "010010101110" '       1474
        HDateSequence += "101001010110" '       1475
        HDateSequence += "110100101010" '       1476
        HDateSequence += "110101010101" '       1477
        HDateSequence += "010110101010" '       1478
        HDateSequence += "101010110101" '       1479
        HDateSequence += "010010111011" '       1480
        HDateSequence += "001001011011" '       1481
        HDateSequence += "100100101011" '       1482
        HDateSequence += "101010010101" '       1483
        HDateSequence += "101101001010" '       1484
        HDateSequence += "101110100101" '       1485
        HDateSequence += "010110101010" '       1486
        HDateSequence += "101010110101" '       1487
        HDateSequence += "010101010110" '       1488
        HDateSequence += "101010010110" '       1489
        HDateSequence += "110101001010" '       1490
        HDateSequence += "111010100101" '       1491
        HDateSequence += "011101010010" '       1492
        HDateSequence += "011011101001" '       1493
        HDateSequence += "001101101010" '       1494
        HDateSequence += "101010101101" '       1495
        HDateSequence += "010101010101" '       1496
        HDateSequence += "101010100101" '       1497
        HDateSequence += "101101010010" '       1498
        HDateSequence += "101110101001" '       1499
        HDateSequence += "010110110100" '       1500
        HDateSequence += "100110111010" '       1501
        HDateSequence += "010011011011" '       1502
        HDateSequence += "001001011101" '       1503
        HDateSequence += "010100101101" '       1504
        HDateSequence += "101010100101" '       1505
        HDateSequence += "101011010100" '       1506
        HDateSequence += "101011101010" '       1507
        HDateSequence += "010101101101" '       1508
        HDateSequence += "010010111101" '       1509
        HDateSequence += "001000111101" '       1510
        HDateSequence += "100100011101" '       1511
        HDateSequence += "101010010101" '       1512
        HDateSequence += "101101001010" '       1513
        HDateSequence += "101101011010" '       1514
        HDateSequence += "010101101101" '       1515
        HDateSequence += "001010110110" '       1516
        HDateSequence += "100100111011" '       1517
        HDateSequence += "010010011011" '       1518
        HDateSequence += "011001010101" '       1519
        HDateSequence += "011010101001" '       1520
        HDateSequence += "011101010100" '       1521
        HDateSequence += "101101101010" '       1522
        HDateSequence += "010101101100" '       1523
        HDateSequence += "101010101101" '       1524
        HDateSequence += "010101010101" '       1525
        HDateSequence += "101100101001" '       1526
        HDateSequence += "101110010010" '       1527
        HDateSequence += "101110101001" '       1528
        HDateSequence += "010111010100" '       1529
        HDateSequence += "101011011010" '       1530
        HDateSequence += "010101011010" '       1531
        HDateSequence += "101010101011" '       1532
        HDateSequence += "010110010101" '       1533
        HDateSequence += "011101001001" '       1534
        HDateSequence += "011101100100" '       1535
        HDateSequence += "101110101010" '       1536
        HDateSequence += "010110110101" '       1537
        HDateSequence += "001010110110" '       1538
        HDateSequence += "101001010110" '       1539

        ' mt_abd must be set before ToolStripButton1_Click runs, because that method uses it as
        ' the @taa03 filter when it loads both grids.
        mt_abd = 3
        ' An empty i_contract means the form was opened for a new entry; otherwise the form loads
        ' the record whose number it holds.
        If i_contract = "" Then
            ToolStripButton1_Click(sender, e)
        Else
            ' Val keeps only the leading numeric part, so "25x" shows 25 and text with no leading
            ' digits shows 0.
            ToolStripTextBox1.Text = Val(i_contract)
            lod_card(Val(i_contract))
        End If
        ' i_contract is cleared once it is used, so it does not affect the next Load check.
        i_contract = ""
        dooa = 2

    End Sub

    ''' <summary>
    ''' After a cell edit, stamps a serial only on the last row of the filled run and assumes the
    ''' rows above are already numbered; for example, with three filled rows cr11 is 2 and row 2
    ''' gets 3.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            lap_datagridveiw1()
            r1_mi = cr11 + 1
            ' If the first row's column 1 is empty, cr11 is -1 and indexing row -1 throws, so the
            ' Catch shows the message instead.
            DataGridView1.Item(0, cr11).Value = r1_mi
            cler_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3362")
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every filled row after a removal; for example, deleting the second of four rows
    ''' leaves three rows numbered 1, 2 and 3.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' oig is 0 while ToolStripButton1_Click clears and refills the grids, so the RowsRemoved
        ' events from Rows.Clear skip renumbering.
        If oig = 1 Then
            Try
                r1_mi = 0
                lap_datagridveiw1()
                ' When no row is filled, cr11 is -1 and the loop does not run.
                For g = 0 To cr11
                    r1_mi = r1_mi + 1
                    DataGridView1.Item(0, g).Value = r1_mi
                Next
                cler_datagrid()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3363")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like the DataGridView1 handler, but uses cr12 and r1_mii, and the same shared oig
    ''' flag.
    ''' </summary>
    Private Sub DataGridView2_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        If oig = 1 Then
            Try
                r1_mii = 0
                lap_datagridveiw2()
                For g = 0 To cr12
                    r1_mii = r1_mii + 1
                    DataGridView2.Item(0, g).Value = r1_mii
                Next
                cler_datagrid()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3364")
            End Try
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The test is equality with the combined flags, so only errors whose context is exactly
        ' Formatting plus PreferredSize are suppressed; any other context, including Formatting
        ' alone, keeps the grid's default handling.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then 'Suppress Exception on the Formatting
            e.ThrowException = False
        End If
    End Sub
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then 'Suppress Exception on the Formatting
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Works like the DataGridView1 handler, but for the second grid: it stamps cr12 + 1 into
    ''' column 0 of the last filled row.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Try
            lap_datagridveiw2()
            r1_mii = cr12 + 1
            DataGridView2.Item(0, cr12).Value = r1_mii
            cler_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3365")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the photo stored under r_photo, or a default image file, in PictureBox1, then writes
    ''' that image's bytes as a new row in hamzaphp.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            ' delet_hamzaphp is called with the table name before the query and insert below, so
            ' it runs ahead of the new row being added.
            Call delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' If(r_photo, "") passes an empty string when r_photo is Nothing, so the parameter
            ' always has a value.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk5 As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As Image = PictureBox1.Image
            ' kk5 = 0 only when exactly one row matches; zero or several matches both fall back to
            ' the default file.
            If kk5 = 0 Then
                Dim bb2() As Byte = data_set4.Tables(0).Rows(kk5).Item("photo")
                ' ms2 is left open because Image.FromStream needs its stream for as long as the
                ' image is in use.
                Dim ms2 As New IO.MemoryStream(bb2)
                PictureBox1.Image = Image.FromStream(ms2)
            Else
                ' pp1 is used as a folder prefix that wph.jpg is appended to.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The old image is disposed only after the picture box holds the new one, and only if
            ' they are different objects.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            Dim bs As New IO.MemoryStream()
            ' The image is saved again in its own RawFormat, so the inserted bytes are in the
            ' format the image was read in.
            PictureBox1.Image.Save(bs, PictureBox1.Image.RawFormat)
            Dim data() As Byte = bs.ToArray()
            bs.Close()
            Using Conn As New SqlConnection(CSUD)
            Dim Cmd As New SqlCommand
            Dim Sql As String
            Sql = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"

            Dim cmdsql As New SqlCommand(Sql, Conn)

            ' The bytes go in as SqlDbType.Image, the binary type this parameter declares for the
            ' Photo column.
            cmdsql.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            Conn.Open()
            cmdsql.ExecuteNonQuery()
            Conn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3202")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: it proposes the next number, rebuilds the combo lists,
    ''' clears the text and date fields, and reloads both grids with the default rows for mt_abd.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Only rows with taa88 = '2' count for numbering, and the last row in taa01 order
            ' gives the base number.
            strSQL2 = "select * from drarador012 where  taa88 ='2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = data_row2("taa01")
                ' nnb is a String, and with a number on the other side VB's + adds them
                ' numerically, so "41" becomes 42.
                nnb = nnb + 1
            Else
                ' An empty table starts numbering at 1.
                nnb = 1
            End If
            ToolStripTextBox1.Text = nnb
            ComboBox1.Items.Clear()
            ' Rows are sorted by the column being listed, so equal values sit next to each other
            ' and the loop below adds each value once; for example, A, A, B gives the items A and
            ' B.
            strSQL2 = "select * from drarador012 where taa28 = 'رأس' order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For g As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(g)
                If g = 0 Then
                    ' Assigning a DBNull cell to a String throws, which ends the whole reset at
                    ' the outer Catch (A3195).
                    r1_n1 = data_row2("taa02")
                    ComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa02")
                    ' Only the previous value is compared, so duplicates are skipped only when
                    ' they are adjacent; the comparison is an ordinary string equality.
                    If r1_n1 = r1_n2 Then

                    Else
                        ComboBox1.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If 'If r1_n1 = r1_n2 Then
                End If 'If g = 0 Then
            Next
            ComboBox1.Text = ""
            ComboBox2.Items.Clear()
            ' Same adjacent-duplicate pass, here over taa03 in taa03 order.
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa03"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For g As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(g)
                If g = 0 Then
                    r1_n1 = data_row3("taa03")
                    ComboBox2.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3("taa03")
                    If r1_n1 = r1_n2 Then

                    Else
                        ComboBox2.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If 'If r1_n1 = r1_n2 Then
                End If 'If g = 0 Then
            Next
            ComboBox2.Text = ""
            ComboBox3.Items.Clear()
            ' Same pass for taa04.
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For g As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(g)
                If g = 0 Then
                    r1_n1 = data_row3("taa04")
                    ComboBox3.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3("taa04")
                    If r1_n1 = r1_n2 Then

                    Else
                        ComboBox3.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If 'If r1_n1 = r1_n2 Then
                End If 'If g = 0 Then
            Next
            ComboBox3.Text = ""
            TextBox2.Text = ""
            TextBox1.Text = ""
            ComboBox8.Items.Clear()
            ' This list reads taa73 from rows in taa04 order, so a repeat is skipped only when it
            ' directly follows the same value in that order.
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For g As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(g)
                If g = 0 Then
                    r1_n1 = data_row3("taa73")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3("taa73")
                    If r1_n1 = r1_n2 Then

                    Else
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If 'If r1_n1 = r1_n2 Then
                End If 'If g = 0 Then
            Next
            ComboBox8.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox8.Text = ""
            ComboBox5.Items.Clear()
            ' This list reads taa57 from rows in taa04 order and skips repeats in the same way.
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For g As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(g)
                If g = 0 Then
                    r1_n1 = data_row3("taa57")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3("taa57")
                    If r1_n1 = r1_n2 Then

                    Else
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If 'If r1_n1 = r1_n2 Then
                End If 'If g = 0 Then
            Next
            ComboBox5.Text = ""

            ' All four date pickers restart at the current date and time.
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            DateTimePicker4.Value = Now
            DateTimePicker3.Value = Now
            TextBox19.Text = ""

            Try
                ' Sets oig to 0 before either grid is cleared, so the RowsRemoved handlers do
                ' nothing until the flag is set back to 1.
                oig = 0
                DataGridView1.Rows.Clear()
                mat_name1 = "شروط"

                ' Default rows for a grid come from drarador013 matched on the category text
                ' (taa09) and on mt_abd as text (taa03).
                strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                For g As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(g)
                    ' Rows.Add appends just before any new-row placeholder, so row g is the row
                    ' just added and gets taa01 as its serial and taa02 as its text.
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, g).Value = data_row3("taa01")
                    DataGridView1.Item(1, g).Value = data_row3("taa02")
                Next
                now_count = "n"
                ' The cursor is put in the first combo box, ready for a new entry.
                ComboBox1.Select()
                ComboBox1.Focus()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1022")
            End Try

            ' A separate Try lets a failure in the second grid show its own message without
            ' undoing the first grid.
            Try
                DataGridView2.Rows.Clear()
                mat_name2 = "ملاحظات"

                strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name2)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                For g As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(g)
                    DataGridView2.Rows.Add()
                    DataGridView2.Item(0, g).Value = data_row3("taa01")
                    DataGridView2.Item(1, g).Value = data_row3("taa02")
                Next

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1023")
            End Try
            ' If an error ends the block before this point, oig is not set back to 1, and row
            ' removals stop renumbering until the next successful reset.
            ToolStripLabel5.Visible = False
            cler_datagrid()
            oig = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3195")
        Finally
            ' The cursor is put back to default whether or not the reset succeeded.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets cr11 to the index of the last row in the unbroken run of rows whose column 1 is filled,
    ''' counting from the top; for example, rows "a", "b", "" give 1, and an empty first row gives
    ''' -1.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            ' The upper bound is only a ceiling: the loop stops at the first empty cell, or when q
            ' passes the last row and Rows.Item throws. The empty Catch swallows that error and
            ' keeps the count reached so far.
            For q As Integer = 0 To 10000000
                ' CStr of Nothing is "", so cells never set count as empty, including the new-row
                ' placeholder row. Rows after a gap are not counted.
                If CStr(DataGridView1.Rows.Item(q).Cells(1).Value) = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like lap_datagridveiw1, but for DataGridView2, and leaves its result in cr12.
    ''' </summary>
    Public Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For q As Integer = 0 To 10000000
                If CStr(DataGridView2.Rows.Item(q).Cells(1).Value) = "" Then
                    Exit For
                Else
                    cr12 = cr12 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
