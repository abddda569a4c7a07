' Builds the main window of this form: it loads a hierarchy from the treetable2 table into a
' TreeView, counts its rows by their schek flag, reads the last billx record number, fills two
' store lists, and enables or disables the four menu and label action pairs from user permissions.
' The shared data_set field is filled during load and is the source that every DisplayResults
' routine binds to its grid, so those routines show whatever data_set last held. get_number sets
' the shared new_number field from a table's highest rnumber. Label50_Click switches the visible
' group box and derives summary totals from other labels.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports ZXing

Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole start-up sequence inside one Try, so an error here shows a message box and
    ''' skips every later step. The inner Try around the tree and billx loading is separate, so a
    ''' failure there still lets the counts, store lists and permission rules below run.
    ''' </summary>
    Private Sub Form56_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim MyDatase6 As New DataSet
            Dim oRow3 As DataRow
            Dim iRecord3 As Integer
            ' Total counts tree rows whose schek is not 1 and k1 counts rows whose schek is 1, so
            ' the two together equal the number of treetable2 rows read before any error.
            Dim Total As Integer = 0
            Dim k1 As Integer = 0
            Dim Total1 As Integer = 0
            Dim s1 As String
            Dim schek_num, schek_num1 As Integer


            ' Item(1) is the second installed input language. With only one installed, the current
            ' language stays.
            If InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(1)
            End If

            ' The "dddd" format gives the full weekday name in the current culture, and Today is
            ' converted implicitly to a date-only string for Label37.
            Label38.Text = Format(Today, "dddd")
            Label37.Text = Today
            Label77.Text = comp_name

            ' The progress bar is shown only while loading and is hidden again once the value
            ' reaches 100 near the end.
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20


            TreeView1.BackColor = Color.FromArgb(255, 255, 255, 255)

            Label92.Text = user_name


            DomainUpDown1.Text = "1"


            ' These are default enable states that are reset again after the tree is built and
            ' then narrowed by the permission checks at the end.
            Label30.Enabled = False
            Label31.Enabled = False
            Label32.Enabled = False
            Label29.Enabled = True
            ' oCmd uses the CSUD connection string and oCmd1 uses CSQD. Both are shared fields
            ' that other handlers can use after load.
            oCmd = New SqlClient.SqlCommand
            oCmd1 = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            oCmd1.Connection = New SqlClient.SqlConnection(CSQD)
            ' Row order matters here: each row is attached under the most recent node one level
            ' up, so rows must arrive parent first. Sorting by sfraction then snumber is what puts
            ' them in that order.
            Dim sSql1 As String = "select * from treetable2 order by sfraction asc,snumber asc"
            Try
                ProgressBar1.Value = 50

                Dim da1 As New SqlClient.SqlDataAdapter(sSql1, CSUD)
                ' Mapping the default "Table" name to "treetable2" lets the loop below find the
                ' filled table with ds1.Tables("treetable2").
                da1.TableMappings.Add("Table", "treetable2")
                Dim ds1 As New DataSet

                da1.Fill(ds1)
                Dim oRow1 As DataRow


                ' The tree's ImageIndex values below are indexes into ImageList1, so that list
                ' must hold at least four images for index 3 to show.
                TreeView1.ImageList = ImageList1

                ProgressBar1.Value = 80
                oCmd = New SqlClient.SqlCommand
                oCmd.Connection = New SqlClient.SqlConnection(CSUD)

                Dim temp As String
                temp = "select * from billx order by rnumber "

                Dim data_adapter As SqlClient.SqlDataAdapter
                data_adapter = New SqlClient.SqlDataAdapter(temp, CSUD)

                ' data_set and data_table are shared fields, not locals, so the billx rows stay
                ' loaded for the DisplayResults routines to bind later.
                data_set = New DataSet
                data_adapter.Fill(data_set)
                data_table = data_set.Tables(0)
                ' Because the query sorts by rnumber ascending, the last row holds the highest
                ' record number. For example, rows numbered 4, 9 and 15 give total_records =
                ' num_row = 15, and an empty table gives 0 for both.
                iRecord3 = data_set.Tables(0).Rows.Count - 1
                If iRecord3 < 0 Then
                    total_records = 0
                    num_row = 0
                Else
                    oRow3 = data_set.Tables(0).Rows(iRecord3)
                    total_records = oRow3!rnumber
                    num_row = total_records
                End If
                Dim schek As Integer
                Dim schek1 As Integer
                Dim parent_nod, parent_nod1, parent_nod2, parent_nod3, parent_nod4, root As TreeNode


                ' Each row becomes one node whose depth comes from its flength value. root and
                ' parent_nod to parent_nod4 keep the latest node at levels 1 to 6 across
                ' iterations, so that the next deeper row can attach to it.
                For iRecord1 = 0 To ds1.Tables("treetable2").Rows.Count - 1
                    oRow1 = ds1.Tables("treetable2").Rows(iRecord1)
                    ' schek is converted to Integer from the row, so a null schek column raises an
                    ' exception that the inner Catch reports and that ends the tree loop.
                    schek = oRow1("schek")
                    If schek = 1 Then
                        k1 = k1 + 1
                    Else
                        Total = Total + 1
                    End If

                    ' flength is read as a string, and each Case compares it with a number through
                    ' implicit conversion. For example, "3" matches Case 3. A value outside 1 to 7
                    ' adds no node but is still counted in Total or k1, and text that is not
                    ' numeric throws and is reported by the inner Catch.
                    Dim s As String = oRow1.Item("flength").ToString
                    Select Case s
                        Case 1
                            ' The node caption is column 2, two spaces and a dash, then column 1,
                            ' both trimmed. For example, " 101 " and " Cash " give "Cash  -101".
                            root = TreeView1.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            root.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            root.ForeColor = Color.Red
                            ' Each level maps schek the same way: 0 and 2 show image 1, 1 shows
                            ' image 3, and 3 shows image 2. Any other value leaves the node's
                            ' default image.
                            If schek = 0 Then
                                root.ImageIndex = 1
                            ElseIf schek = 1 Then
                                root.ImageIndex = 3
                            ElseIf schek = 2 Then
                                root.ImageIndex = 1
                            ElseIf schek = 3 Then
                                root.ImageIndex = 2
                            End If

                            ' The bar value set in each case depends on the depth of the row just
                            ' handled, not on how far the loop has progressed.
                            ProgressBar1.Value = 20
                        Case 2
                            ' A level-2 row attaches to the latest level-1 node. If no level-1 row
                            ' has come before it, root is Nothing, the Add throws, and the inner
                            ' Catch ends tree building.
                            parent_nod = root.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            If schek = 0 Then
                                parent_nod.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod.ImageIndex = 2
                            End If
                            parent_nod.ForeColor = Color.ForestGreen
                            ProgressBar1.Value = 60
                        Case 3
                            ' Level 3 hangs under the latest level-2 node, and the same rule
                            ' applies down to level 6: every level needs a node at the level above
                            ' it earlier in the sort order.
                            parent_nod1 = parent_nod.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            If schek = 0 Then
                                parent_nod1.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod1.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod1.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod1.ImageIndex = 2
                            End If
                            parent_nod1.ForeColor = Color.Indigo
                            ProgressBar1.Value = 40
                        Case 4
                            parent_nod2 = parent_nod1.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod2.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            parent_nod2.ForeColor = Color.Firebrick
                            If schek = 0 Then
                                parent_nod2.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod2.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod2.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod2.ImageIndex = 2
                            End If
                            ProgressBar1.Value = 80
                        Case 5
                            parent_nod3 = parent_nod2.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod3.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            parent_nod3.ForeColor = Color.Indigo
                            If schek = 0 Then
                                parent_nod3.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod3.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod3.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod3.ImageIndex = 2
                            End If
                            ProgressBar1.Value = 60
                        Case 6
                            parent_nod4 = parent_nod3.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod4.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            parent_nod4.ForeColor = Color.Indigo
                            If schek = 0 Then
                                parent_nod4.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod4.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod4.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod4.ImageIndex = 2
                            End If
                            ProgressBar1.Value = 60
                        Case 7
                            ' parent_nod5 is local to this case, so level-7 nodes cannot take
                            ' children. flength values of 8 or more match no case and add no node.
                            Dim parent_nod5 As TreeNode = parent_nod4.Nodes.Add(oRow1(2).ToString.Trim & "  -" & oRow1(1).ToString.Trim)
                            parent_nod5.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            parent_nod5.ForeColor = Color.Indigo
                            If schek = 0 Then
                                parent_nod5.ImageIndex = 1
                            ElseIf schek = 1 Then
                                parent_nod5.ImageIndex = 3
                            ElseIf schek = 2 Then
                                parent_nod5.ImageIndex = 1
                            ElseIf schek = 3 Then
                                parent_nod5.ImageIndex = 2
                            End If
                            ProgressBar1.Value = 60
                    End Select


                Next
                ' The tree is expanded only after all rows are added. If an exception stops the
                ' loop, this line is skipped and the partial tree stays collapsed.
                TreeView1.ExpandAll()
            Catch ex As Exception
                ' Reports a tree or billx load failure without leaving Load, so the code after
                ' this Try still runs.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1479")
            End Try

            ' Both counts are assigned implicitly as text, so they show how many rows were read
            ' even when tree building stopped early.
            Label22.Text = Total
            Label4.Text = k1

            ' This resets the action pairs so only the MenuItem2/Label29 pair is enabled before
            ' the store lists load and the permission rules apply.
            MenuItem2.Enabled = True
            Label29.Enabled = True
            MenuItem3.Enabled = False
            Label30.Enabled = False
            MenuItem4.Enabled = False
            Label31.Enabled = False
            MenuItem5.Enabled = False
            Label32.Enabled = False
            ProgressBar1.Value = 80
            ' sto refills ComboBox2 and ComboBox3 from stores1. It has its own Try, so a failure
            ' there does not stop the rest of Load.
            Call sto()

            ProgressBar1.Value = 100
            ProgressBar1.Visible = False

            ' Both click handlers are called directly with Load's own sender and arguments, so
            ' they run during load before the permission checks.
            Call Label32_Click(sender, e)

            Call Label52_Click(sender, e)

            ' The permission checks come after the two handler calls, so whatever state those
            ' calls leave, a zero flag still ends with that action pair disabled. uempa controls
            ' Label29/MenuItem2, uempd controls Label30/MenuItem3, and uempu controls
            ' Label31/MenuItem4.
            If uempa = 0 Then
                Label29.Enabled = False
                MenuItem2.Enabled = False
            End If
            If uempd = 0 Then
                Label30.Enabled = False
                MenuItem3.Enabled = False
            End If
            If uempu = 0 Then
                Label31.Enabled = False
                MenuItem4.Enabled = False
            End If

            ' When round_data is 2, all three pairs are disabled no matter what the individual
            ' permission flags allow.
            If round_data = 2 Then
                Label29.Enabled = False
                MenuItem2.Enabled = False
                Label30.Enabled = False
                MenuItem3.Enabled = False
                Label31.Enabled = False
                MenuItem4.Enabled = False
            End If


        Catch ex As Exception
            ' Catches any error from the start-up steps outside the inner tree Try. The remaining
            ' steps after the failing one are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1478")

        End Try
    End Sub
    ''' <summary>
    ''' Loads store names from stores1 into both combo boxes in snumber order, giving each the same
    ''' list in the same order.
    ''' </summary>
    Sub sto()
        Try
            Dim MyDataset As New DataSet
            Dim oRow As DataRow
            Dim iRecord As Integer
            Dim sSql As String
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            ' Clearing first means a repeated call replaces the lists instead of adding duplicate
            ' entries.
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()

            sSql = "select * from stores1 order by snumber asc"
            Dim da As New SqlClient.SqlDataAdapter(sSql, CSUD)
            da.TableMappings.Add("Table", "stores1")

            MyDataset = New DataSet
            da.Fill(MyDataset)

            iRecord = MyDataset.Tables("stores1").Rows.Count - 1

            ' With no stores, each box gets one empty item, so the lists are never left with no
            ' entries.
            If iRecord < 0 Then
                ComboBox2.Items.Add("")
                ComboBox3.Items.Add("")

                Exit Sub
            Else
                ' iRecord is reused as the loop index, and each store's sname is added to both
                ' boxes in the same pass so their item indexes match.
                For iRecord = 0 To MyDataset.Tables("stores1").Rows.Count - 1
                    oRow = MyDataset.Tables("stores1").Rows(iRecord)
                    ComboBox2.Items.Add(oRow("sname"))
                    ComboBox3.Items.Add(oRow("sname"))

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1477")

        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared new_number field to one more than the highest rnumber in table_name, or to 1
    ''' when the table is empty. For example, rnumber values 3, 7 and 12 give 13.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Try
            Dim my_dataset As New DataSet
            Dim my_data_adapter As SqlClient.SqlDataAdapter
            Dim oRow As DataRow
            Dim i_record As Integer
            Dim temp As String
            ' table_name is joined into the SQL text as is, so it must name an existing table that
            ' has an rnumber column, or Fill throws.
            temp = "select * from " & table_name & " order by rnumber"

            Dim connection_strint_sqlcommand As New SqlClient.SqlConnection(CSUD)

            my_data_adapter = New SqlClient.SqlDataAdapter(temp, CSUD)

            my_dataset = New DataSet
            my_data_adapter.Fill(my_dataset)
            ' With the ascending sort, the last index holds the largest rnumber. A count of 0
            ' gives -1, which the check below treats as empty.
            i_record = my_dataset.Tables(0).Rows.Count - 1

            If i_record < 0 Then
                new_number = 1
                Exit Sub
            End If

            oRow = my_dataset.Tables(0).Rows(i_record)
            ' If rnumber is null, or any earlier step throws, the Catch shows a message and
            ' new_number keeps whatever value it had before this call.
            new_number = oRow("rnumber") + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1480")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the given grid to the first table of the shared data_set and shows six columns with
    ''' fixed captions and widths. Unit, unit price, total and store columns are read-only, and the
    ''' material and amount columns stay editable.
    ''' </summary>
    Private Sub DisplayResults(ByVal dg As DataGrid)
        '' Clear any existing table styles.
        dg.TableStyles.Clear()
        ' Whatever data_set holds at call time is shown, so the caller must load the wanted rows
        ' into data_set first.
        dg.DataSource = data_set.Tables(0)
        Dim ts1 As New DataGridTableStyle
        ' A table style applies only when its MappingName equals the bound table's name, so it is
        ' copied from the table itself rather than written in.
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.PapayaWhip
        ts1.ForeColor = Color.SaddleBrown
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.PreferredRowHeight = 20
        ts1.HeaderBackColor = Color.NavajoWhite
        ts1.HeaderForeColor = Color.SaddleBrown
        ts1.HeaderFont = New Font("Arabic Transparent", 10.5, FontStyle.Bold, GraphicsUnit.Point, 0)
        ' Turning sorting off keeps rows in the order they were loaded, which matches the ORDER BY
        ' used by the queries that fill data_set.
        ts1.AllowSorting = False
        ts1.RowHeaderWidth = 5


        ' Once a style has column styles, the grid shows only those columns, so any other fields
        ' in the table are hidden. Each MappingName must match a column name in data_set.Tables(0)
        ' or that column stays empty.
        Dim TextCol As New DataGridTextBoxColumn
        TextCol.MappingName = "material"
        TextCol.HeaderText = "المواد الأولية"
        TextCol.NullText = ""
        TextCol.Width = 130
        ts1.GridColumnStyles.Add(TextCol)

        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "amo"
        TextCol1.HeaderText = "الكمية "
        TextCol1.NullText = ""
        TextCol1.Width = 40
        ts1.GridColumnStyles.Add(TextCol1)

        Dim TextCol2 As New DataGridTextBoxColumn
        TextCol2.MappingName = "unite"
        TextCol2.HeaderText = "الوحدة"
        TextCol2.NullText = ""
        TextCol2.Width = 50
        ' ReadOnly stops editing in the grid cell only. The underlying DataTable column can still
        ' be changed in code.
        TextCol2.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol2)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "med"
        TextCol5.HeaderText = "الإفرادي"
        TextCol5.NullText = ""
        TextCol5.Width = 50
        TextCol5.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol3 As New DataGridTextBoxColumn
        TextCol3.MappingName = "ssum"
        TextCol3.HeaderText = "الاجمالي"
        TextCol3.NullText = ""
        TextCol3.Width = 60
        TextCol3.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "stor"
        TextCol4.HeaderText = "المستودع"
        TextCol4.NullText = ""
        TextCol4.Width = 55
        TextCol4.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol4)
        '' Add this table style to the DataGrid.
        dg.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Applies the same three-column style (deb, acount, decl) as DisplayResults4, but to
    ''' DataGrid2. All three columns stay editable. Both routines bind the current data_set, so they
    ''' show the same rows unless data_set is reloaded between calls.
    ''' </summary>
    Private Sub DisplayResults1()
        '' Clear any existing table styles.
        DataGrid2.TableStyles.Clear()
        DataGrid2.DataSource = data_set.Tables(0)
        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.PapayaWhip
        ts1.ForeColor = Color.SaddleBrown
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.PreferredRowHeight = 20
        ts1.HeaderBackColor = Color.NavajoWhite
        ts1.HeaderForeColor = Color.SaddleBrown
        ts1.HeaderFont = New Font("Arabic Transparent", 10.5, FontStyle.Bold, GraphicsUnit.Point, 0)
        ts1.AllowSorting = False
        ts1.RowHeaderWidth = 5


        Dim TextCol As New DataGridTextBoxColumn
        TextCol.MappingName = "deb"
        TextCol.HeaderText = "دائن"
        TextCol.NullText = ""
        TextCol.Width = 50
        ts1.GridColumnStyles.Add(TextCol)

        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "acount"
        TextCol1.HeaderText = "الحساب "
        TextCol1.NullText = ""
        TextCol1.Width = 100
        ts1.GridColumnStyles.Add(TextCol1)

        Dim TextCol2 As New DataGridTextBoxColumn
        TextCol2.MappingName = "decl"
        TextCol2.HeaderText = "البيان"
        TextCol2.NullText = ""
        TextCol2.Width = 90
        ts1.GridColumnStyles.Add(TextCol2)
        '' Add this table style to the DataGrid.
        DataGrid2.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Identical to DisplayResults1 except that the target is DataGrid6, so a column change made in
    ''' one must be repeated in the other to keep the two grids the same.
    ''' </summary>
    Private Sub DisplayResults4()
        '' Clear any existing table styles.
        DataGrid6.TableStyles.Clear()
        DataGrid6.DataSource = data_set.Tables(0)
        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.PapayaWhip
        ts1.ForeColor = Color.SaddleBrown
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.PreferredRowHeight = 20
        ts1.HeaderBackColor = Color.NavajoWhite
        ts1.HeaderForeColor = Color.SaddleBrown
        ts1.HeaderFont = New Font("Arabic Transparent", 10.5, FontStyle.Bold, GraphicsUnit.Point, 0)
        ts1.AllowSorting = False
        ts1.RowHeaderWidth = 5


        Dim TextCol As New DataGridTextBoxColumn
        TextCol.MappingName = "deb"
        TextCol.HeaderText = "دائن"
        TextCol.NullText = ""
        TextCol.Width = 50
        ts1.GridColumnStyles.Add(TextCol)

        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "acount"
        TextCol1.HeaderText = "الحساب "
        TextCol1.NullText = ""
        TextCol1.Width = 100
        ts1.GridColumnStyles.Add(TextCol1)

        Dim TextCol2 As New DataGridTextBoxColumn
        TextCol2.MappingName = "decl"
        TextCol2.HeaderText = "البيان"
        TextCol2.NullText = ""
        TextCol2.Width = 90
        ts1.GridColumnStyles.Add(TextCol2)
        '' Add this table style to the DataGrid.
        DataGrid6.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Styles DataGrid3 with seven columns whose names end in _pro or per_amo. Unit, total and
    ''' store are read-only, while material, amount, ratio and unit price stay editable.
    ''' </summary>
    Private Sub DisplayResults2()
        '' Clear any existing table styles.
        DataGrid3.TableStyles.Clear()
        DataGrid3.DataSource = data_set.Tables(0)
        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.PapayaWhip
        ts1.ForeColor = Color.SaddleBrown
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.PreferredRowHeight = 20
        ts1.HeaderBackColor = Color.NavajoWhite
        ts1.HeaderForeColor = Color.SaddleBrown
        ts1.HeaderFont = New Font("Arabic Transparent", 10.5, FontStyle.Bold, GraphicsUnit.Point, 0)
        ts1.AllowSorting = False
        ts1.RowHeaderWidth = 5


        Dim TextCol As New DataGridTextBoxColumn
        TextCol.MappingName = "mat_pro"
        TextCol.HeaderText = "المادة"
        TextCol.NullText = ""
        TextCol.Width = 80
        ts1.GridColumnStyles.Add(TextCol)

        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "amo_pro"
        TextCol1.HeaderText = "الكمية "
        TextCol1.NullText = ""
        TextCol1.Width = 35
        ts1.GridColumnStyles.Add(TextCol1)

        Dim TextCol2 As New DataGridTextBoxColumn
        TextCol2.MappingName = "unite_pro"
        TextCol2.HeaderText = "الوحدة"
        TextCol2.NullText = ""
        TextCol2.Width = 50
        TextCol2.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol2)

        Dim TextCol6 As New DataGridTextBoxColumn
        TextCol6.MappingName = "per_amo"
        TextCol6.HeaderText = "النسبة"
        TextCol6.NullText = ""
        TextCol6.Width = 50
        ts1.GridColumnStyles.Add(TextCol6)

        Dim TextCol5 As New DataGridTextBoxColumn
        TextCol5.MappingName = "med_pro"
        TextCol5.HeaderText = "الافرادي"
        TextCol5.NullText = ""
        TextCol5.Width = 50
        ts1.GridColumnStyles.Add(TextCol5)

        Dim TextCol3 As New DataGridTextBoxColumn
        TextCol3.MappingName = "sum_pro"
        TextCol3.HeaderText = "الاجمالي"
        TextCol3.NullText = ""
        TextCol3.Width = 50
        TextCol3.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol3)

        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "stor_pro"
        TextCol4.HeaderText = "المستودع"
        TextCol4.NullText = ""
        TextCol4.Width = 55
        TextCol4.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol4)

        '' Add this table style to the DataGrid.
        DataGrid3.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Styles DataGrid5 with four columns from the shared data_set: name1, amo, unite and stor.
    ''' Only unite and stor are read-only.
    ''' </summary>
    Private Sub DisplayResults3()
        '' Clear any existing table styles.
        DataGrid5.TableStyles.Clear()
        DataGrid5.DataSource = data_set.Tables(0)
        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.PapayaWhip
        ts1.ForeColor = Color.SaddleBrown
        ts1.GridLineColor = Color.OldLace
        ts1.GridLineStyle = DataGridLineStyle.Solid
        ts1.PreferredRowHeight = 20
        ts1.HeaderBackColor = Color.NavajoWhite
        ts1.HeaderForeColor = Color.SaddleBrown
        ts1.HeaderFont = New Font("Arabic Transparent", 10.5, FontStyle.Bold, GraphicsUnit.Point, 0)
        ts1.AllowSorting = False
        ts1.RowHeaderWidth = 5

        Dim TextCol As New DataGridTextBoxColumn
        TextCol.MappingName = "name1"
        TextCol.HeaderText = "المواد الأولية"
        TextCol.NullText = ""
        TextCol.Width = 80
        ts1.GridColumnStyles.Add(TextCol)

        Dim TextCol1 As New DataGridTextBoxColumn
        TextCol1.MappingName = "amo"
        TextCol1.HeaderText = "الكمية المتوفرة "
        TextCol1.NullText = ""
        TextCol1.Width = 80
        ts1.GridColumnStyles.Add(TextCol1)

        Dim TextCol2 As New DataGridTextBoxColumn
        TextCol2.MappingName = "unite"
        TextCol2.HeaderText = "الوحدة"
        TextCol2.NullText = ""
        TextCol2.Width = 65
        TextCol2.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol2)

        Dim TextCol4 As New DataGridTextBoxColumn
        TextCol4.MappingName = "stor"
        TextCol4.HeaderText = "المستودع"
        TextCol4.NullText = ""
        TextCol4.Width = 55
        TextCol4.ReadOnly = True
        ts1.GridColumnStyles.Add(TextCol4)

        '' Add this table style to the DataGrid.
        DataGrid5.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Makes GroupBox7 the only visible one of the eight group boxes, marks Label50 as the selected
    ''' tab by turning it black, copies TextBox18's text into six labels, and recomputes the summary
    ''' totals.
    ''' </summary>
    Private Sub Label50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label50.Click
        GroupBox1.Visible = False
        GroupBox11.Visible = False
        GroupBox6.Visible = False
        GroupBox2.Visible = False
        GroupBox7.Visible = True
        GroupBox3.Visible = False
        GroupBox12.Visible = False
        GroupBox13.Visible = False

        ' The other tab labels go back to SaddleBrown, so only the clicked label looks selected.
        Label107.ForeColor = Color.SaddleBrown
        Label105.ForeColor = Color.SaddleBrown
        Label47.ForeColor = Color.SaddleBrown
        Label103.ForeColor = Color.SaddleBrown

        Label50.ForeColor = Color.Black
        Label51.ForeColor = Color.SaddleBrown
        Label52.ForeColor = Color.SaddleBrown
        Label53.ForeColor = Color.SaddleBrown
        ' Each of these six labels gets the same TextBox18 text, so they all show one shared value
        ' across the group boxes.
        Label118.Text = TextBox18.Text
        Label106.Text = TextBox18.Text
        Label40.Text = TextBox18.Text
        Label48.Text = TextBox18.Text
        Label7.Text = TextBox18.Text
        Label104.Text = TextBox18.Text

        ' Val reads the leading number of each text and gives 0 for empty or non-numeric text. For
        ' example, "25" and "5" give "30", and "" and "5" give "5".
        Label20.Text = Val(Label12.Text) + Val(Label101.Text)
        Label117.Text = Label9.Text
        Label116.Text = Label12.Text
        Label115.Text = Label101.Text
        ' The three copies above must be set before this sum. With Label9 "100", Label12 "25" and
        ' Label101 "5", Label114, Label109 and Label56 all show "130".
        Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
        Label109.Text = Label114.Text
        Label56.Text = Label114.Text
    End Sub

End Class
