' Commits the pending change to one entry of the treetable2 hierarchy when Label70 is clicked, and
' the form-level op_ki picks the action: 1 inserts the entry and its detail rows, 2 deletes it, 3
' updates it. Entry fields come either from the TextBox1/2/3 group or from the TextBox19/18/16
' group. The second group also needs TextBox9, TextBox13, TextBox14, ComboBox2 and ComboBox3. The
' database work is spread over form-level helpers such as insert_record, update_record1, up_others
' and delet_record1, which share form state like em, ser, des and level1. After the chosen action
' the TreeView is rebuilt from treetable2, the count labels are refreshed, the permission flags
' are applied again and op_ki is reset to 0.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports AxSHDocVw
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports DevComponents.DotNetBar2
Imports JbsaPrintDataGridView
Imports DesktopSerialIO
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Management
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole commit runs inside one outer Try, so an unexpected error ends in a message box.
    ''' Every early Exit Sub leaves op_ki unchanged, so the user can correct the input and click
    ''' again in the same mode.
    ''' </summary>
    Private Sub Label70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label70.Click
        Try
            Dim conter As Integer
            Dim length As Integer
            Dim snural As Integer
            Dim flength As Integer
            Dim jsfraction As String
            Dim jnumber As String
            Dim jname As String
            Dim jlink As String
            Dim jsdefult As String
            Dim jslvl As String
            Dim jcsnumber As String
            Dim jcdebitre As String
            Dim jcreditor As String

            Dim fs As String
            Dim sdefult As String
            Dim vc As String
            Dim chk As Integer
            Dim mevent As MouseEventArgs


            Dim tfra As String
            Dim [clng] As String
            Dim reyer As String
            Dim reye As String
            Dim slink1 As TreeNode
            Dim tlink1 As TreeNode
            Dim clink1 As TreeNode
            Dim ulink1 As TreeNode
            Dim elink1 As TreeNode
            Dim slink As TreeNode
            Dim tlink As TreeNode
            Dim clink As TreeNode
            Dim ulink As TreeNode
            Dim elink As TreeNode
            Dim mlink As TreeNode
            Dim flink As TreeNode
            Dim ds As New DataSet
            ' GroupBox4 is hidden before any check, so it stays hidden even when validation stops
            ' the commit.
            GroupBox4.Visible = False

            ' Input checks are skipped for a delete (op_ki = 2), which only uses the number and
            ' name already in the boxes. Each failed check writes its message to Label79, shows
            ' GroupBox5, moves focus to Button9 and returns.
            If op_ki <> 2 Then
                ' When TextBox19 or TextBox18 is empty, only the TextBox1 group's number and name
                ' are checked.
                If TextBox19.Text = "" Or TextBox18.Text = "" Then
                    ' VB's And binds tighter than Or, so this reads as "TextBox1 is empty", or
                    ' "TextBox2 is empty while GroupBox7 is visible".
                    If TextBox1.Text = "" Or TextBox2.Text = "" And GroupBox7.Visible = True Then
                        Label79.Text = "يرجى التأكد من اسم ورمز المجموعة"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If
                Else
                    If (TextBox1.Text = "" Or TextBox2.Text = "") AndAlso (TextBox19.Text = "" Or TextBox18.Text = "" And GroupBox6.Visible = True) Then
                        Label79.Text = "يرجى التأكد من اسم ورمز النموذج"
                        GroupBox5.Visible = True
                        Button9.Select()

                        Exit Sub
                    End If
                End If
                ' A filled TextBox19 selects the second kind of entry. That kind cannot be saved
                ' while TextBox9, TextBox13, TextBox14, ComboBox2 or ComboBox3 is empty.
                If TextBox19.Text <> "" Then
                    If TextBox9.Text = "" Then
                        Label79.Text = "يرجى التأكد من اسم مركز الكلفة"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If
                    If TextBox13.Text = "" Then
                        Label79.Text = "يرجى التأكد من حساب إخراج المواد"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If
                    If TextBox14.Text = "" Then
                        Label79.Text = "يرجى التأكد من حساب إدخال المواد"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If

                    If ComboBox2.Text = "" AndAlso TextBox19.Text <> "" Then
                        Label79.Text = "يرجى التأكد من مستودع المواد الأولية"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If
                    If ComboBox3.Text = "" AndAlso TextBox19.Text <> "" Then
                        Label79.Text = "يرجى التأكد من مستودع المواد المصنعة"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub

                    End If

                End If
                ' Val reads the leading number of each label and gives 0 for text with none, so
                ' two empty labels pass. For example, "250" against "250.0" passes, while "250"
                ' against "240" stops the save.
                If Val(Label109.Text) <> Val(Label17.Text) Then
                    Label79.Text = "يرجى التأكد من توزيع مركز كلفة النموذج على المواد المصنعة"
                    GroupBox5.Visible = True
                    Button9.Select()
                    Exit Sub

                End If
            End If
            ' Chooses the source group. An empty TextBox1 takes the TextBox19 group with snural 1
            ' and flength 3. Otherwise an empty TextBox19 takes the TextBox1 group with snural 0,
            ' flength 2 and empty jslvl and jsdefult, and that group leaves the cost and account
            ' variables unset.
            If TextBox1.Text = "" Then
                jnumber = TextBox19.Text.Trim()
                jname = TextBox18.Text.Trim()
                jlink = TextBox16.Text.Trim()
                jcsnumber = TextBox9.Text.Trim()
                jcdebitre = TextBox13.Text.Trim()
                jcreditor = TextBox14.Text.Trim()
                jslvl = ComboBox2.Text
                jsdefult = ComboBox3.Text
                snural = 1
                flength = 3

            ElseIf TextBox19.Text = "" Then
                jnumber = TextBox1.Text.Trim()
                jname = TextBox2.Text.Trim()
                jlink = TextBox3.Text.Trim()
                jslvl = ""
                jsdefult = ""
                snural = 0
                flength = 2
            End If


            ' namenum runs only for inserts. Afterwards the shared flags na and nu are tested; if
            ' either is 1, both are reset to 0 and the save stops, so the next click starts with
            ' clear flags.
            If op_ki <> 3 Then
                If op_ki <> 2 Then
                    namenum(jnumber, jname)
                    If na = 1 Or nu = 1 Then
                        na = 0
                        nu = 0
                        Exit Sub
                    End If
                End If
            End If

            ' Builds the key in the same "name  -number" shape the tree uses for node text (column
            ' 2, two spaces, a dash, column 1). For example, name "Steel" and number "104" give
            ' "Steel  -104". The update branch compares parent text against this key.
            jsfraction = jname & "  -" & jnumber
            ProgressBar1.Visible = True
            ProgressBar1.Value = 20

            fs = Modify_table(jsfraction)
            fs = Modify_table(fs)
            fs = Modify_table(fs)
            ' Insert path: sfraction is called before insert_record, which stores the form-level
            ' des and level1 alongside the entry's own fields.
            If op_ki = 1 Then
                sfraction(jlink, jnumber)
                ProgressBar1.Value = 50
                insert_record("treetable2", jnumber, jname, jlink, jsfraction, des, level1, snural, jcsnumber, jcdebitre, jcreditor, jslvl, jsdefult)

                ' Each grid is walked from row 0 through its form-level bound (lin1 to lin4),
                ' inclusive, using DataGrid.Item(row, column). Rows with an empty key cell are
                ' skipped: column 0 is the key for DataGrid1 and DataGrid3, column 1 for DataGrid2
                ' and DataGrid6. Every saved row is tagged with the TextBox18 name and 0.
                For i As Integer = 0 To lin1
                    If DataGrid1.Item(i, 0).ToString <> "" Then
                        insert_record1("smat", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 2), DataGrid1.Item(i, 3), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5), 0, TextBox18.Text.Trim(), 0)
                    End If
                Next
                For i As Integer = 0 To lin2

                    If DataGrid2.Item(i, 1).ToString <> "" Then
                        ' Alongside the grid cells, sbon rows carry Label12's text, spromat rows
                        ' carry Label17's and ranom rows carry Label101's.
                        insert_record2("sbon", DataGrid2.Item(i, 0), DataGrid2.Item(i, 1), DataGrid2.Item(i, 2), Label12.Text, TextBox18.Text.Trim(), 0)

                    End If
                Next
                For i As Integer = 0 To lin3
                    If DataGrid3.Item(i, 0).ToString <> "" Then
                        insert_record3("spromat", DataGrid3.Item(i, 0), DataGrid3.Item(i, 1), DataGrid3.Item(i, 2), DataGrid3.Item(i, 3), DataGrid3.Item(i, 4), DataGrid3.Item(i, 5), DataGrid3.Item(i, 6), Label17.Text, TextBox18.Text.Trim(), 0)
                    End If
                Next
                For i As Integer = 0 To lin4
                    If DataGrid6.Item(i, 1).ToString <> "" Then
                        insert_record10("ranom", DataGrid6.Item(i, 0), DataGrid6.Item(i, 1), DataGrid6.Item(i, 2), Label101.Text, TextBox18.Text.Trim(), 0)

                    End If
                Next

                ' Runs only after the entry and all detail rows are written. It passes the flength
                ' chosen above (3 or 2) and the parent link.
                update_record("treetable2", flength, jlink)
                ProgressBar1.Value = 75
            ElseIf op_ki = 2 Then
                ProgressBar1.Value = 50
                ' Delete path: Label72_MouseMove is invoked directly, and mevent is still Nothing
                ' at this point.
                Label72_MouseMove(sender, mevent)
                ' The shared connection is opened for the delete command and closed by the Finally
                ' below.
                oCmd.Connection.Open()
                sdefult = ""
                flength = 0
                ProgressBar1.Visible = True
                ProgressBar1.Value = 20
                If TextBox1.Text.Trim() = "" Then
                    reyer = TextBox19.Text.Trim()
                    sdefult = TextBox18.Text.Trim()
                    vc = TextBox16.Text.Trim()
                    snural = 1
                Else
                    reyer = TextBox1.Text.Trim()
                    sdefult = TextBox2.Text.Trim()
                    vc = TextBox3.Text.Trim()
                    snural = 0
                End If
                ' Parameters keep the number and name out of the SQL text. The row must match both
                ' snumber and sname, so a number stored with a different name deletes nothing and
                ' raises no error.
                Dim cmddelete1 As String = "delete from treetable2 where snumber = @snumber and sname = @sname"
                Dim ocmddelete1 As New SqlCommand(cmddelete1, oCmd.Connection)
                ocmddelete1.Parameters.AddWithValue("@snumber", reyer)
                ocmddelete1.Parameters.AddWithValue("@sname", sdefult)
                Try
                    ocmddelete1.ExecuteNonQuery()
                    ProgressBar1.Value = 60
                Catch ex As Exception
                    ' A failed delete shows the message and returns. The Finally still closes the
                    ' connection before the Exit Sub takes effect, and the tree, the detail tables
                    ' and op_ki are left untouched.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
                    Exit Sub
                Finally
                    oCmd.Connection.Close()
                End Try
                ' Rebuilds the key from the deleted entry's values and passes it through
                ' Modify_table three times, each pass working on the previous result, before
                ' delet_table can receive it.
                jsfraction = sdefult & "  -" & reyer

                jsfraction = Modify_table(jsfraction)
                jsfraction = Modify_table(jsfraction)
                jsfraction = Modify_table(jsfraction)

                ' delet_table runs only when the form-level ch is nonzero. ch is also overwritten
                ' row by row in the rebuild at the end of this handler.
                If ch <> 0 Then delet_table(jsfraction)


                ' Reloads the tree right after the delete, handling depths 1 to 5 only. Rows are
                ' ordered by sfraction and then snumber so each child row follows its parent. The
                ' common rebuild after the branches clears the tree again and goes to depth 7.
                TreeView1.Nodes.Clear()
                tfra = "select * from treetable2 order by sfraction asc,snumber asc"
                Dim ds1 As New DataSet
                Try


                    ProgressBar1.Value = 75
                    Dim da As New SqlDataAdapter(tfra, CSUD)
                    da.TableMappings.Add("Table", "treetable2")
                    ds1 = New DataSet
                    da.Fill(ds1)
                    Dim drow As DataRow
                    Dim lnt As Integer
                    lnt = ds1.Tables("treetable2").Rows.Count - 1

                    TreeView1.Nodes.Clear()
                    ' Each node attaches to the most recent node created one level up (slink1,
                    ' tlink1 and so on). A row whose parent level has not appeared yet hits a
                    ' Nothing node, and the Catch below ends the pass with a message.
                    For iro As Integer = 0 To ds1.Tables("treetable2").Rows.Count - 1
                        drow = ds1.Tables("treetable2").Rows(iro)
                        ' Here flength is reused to count rows whose schek is not 1, and clng
                        ' counts the rest; both counts stay local to this pass.
                        chk = drow("schek")
                        If chk <> 1 Then
                            flength = flength + 1
                        Else
                            [clng] = [clng] + 1

                        End If

                        ' curl is text, so comparing it with an Integer makes VB convert it to a
                        ' number. An empty or non-numeric flength value throws and ends the pass
                        ' through the Catch.
                        Dim curl As String = drow("flength").ToString()
                        If curl = 1 Then
                            slink1 = TreeView1.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                            slink1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            slink1.ForeColor = Color.Red
                            ' In this pass, schek 0, 2 or 3 gives image 1 and any other value
                            ' gives image 2.
                            If chk = 0 Or chk = 2 Or chk = 3 Then
                                slink1.ImageIndex = 1
                            Else : slink1.ImageIndex = 2
                            End If
                            ProgressBar1.Value = 20

                        ElseIf curl = 2 Then

                            tlink1 = slink1.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                            tlink1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            If chk = 0 Or chk = 2 Or chk = 3 Then
                                tlink1.ImageIndex = 1
                            Else : tlink1.ImageIndex = 2
                            End If

                            tlink1.ForeColor = Color.ForestGreen
                            ProgressBar1.Value = 60
                        ElseIf curl = 3 Then
                            clink1 = tlink1.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                            clink1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            If chk = 0 Or chk = 2 Or chk = 3 Then
                                clink1.ImageIndex = 1
                            Else : clink1.ImageIndex = 2
                            End If

                            clink1.ForeColor = Color.Indigo
                            ProgressBar1.Value = 40
                        ElseIf curl = 4 Then
                            ulink1 = clink1.Nodes.Add(drow(2).ToString().Trim & "  -" & drow(1).ToString().Trim())
                            ulink1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            ulink1.ForeColor = Color.Firebrick
                            If chk = 0 Or chk = 2 Or chk = 3 Then
                                ulink1.ImageIndex = 1
                            Else : ulink1.ImageIndex = 2
                            End If

                            ProgressBar1.Value = 50
                        ElseIf curl = 5 Then
                            elink1 = ulink1.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                            elink1.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                            elink1.ForeColor = Color.Indigo
                            If chk = 0 Or chk = 2 Or chk = 3 Then
                                elink1.ImageIndex = 1
                            Else : elink1.ImageIndex = 2
                            End If

                            ProgressBar1.Value = 80

                        End If

                    Next
                    TreeView1.ExpandAll()
                Catch SqlEx As Exception
                    MsgBox(SqlEx.Message, MsgBoxStyle.Exclamation, "Drarador 05")
                End Try


                ProgressBar1.Value = 100
                ProgressBar1.Visible = False
                ' After the reload, the Label69 and Label32 click handlers run. Then detail rows
                ' keyed by the form-level em are removed from smat, sbon, spromat and ranom.
                Label69_Click(sender, e)
                Label32_Click(sender, e)
                delet_record1("smat", em, 0)
                delet_record1("sbon", em, 0)
                delet_record1("spromat", em, 0)
                delet_record1("ranom", em, 0)

                ProgressBar1.Value = 75
            ElseIf op_ki = 3 Then
                ProgressBar1.Value = 50

                ' Update path: refuses to place an entry under itself by comparing the active
                ' group's parent box with the "name  -number" key. For example, parent "Steel
                ' -104" on entry "Steel  -104" stops here. When both TextBox1 and TextBox19 are
                ' filled, no check applies.
                If TextBox1.Text = "" Then
                    If TextBox16.Text = jsfraction Then
                        Label79.Text = "لايمكن نقل حساب إلى الحساب نفسه الرجاء التأكد من صحة المعلومات"
                        GroupBox5.Visible = True
                        Button9.Select()
                        Exit Sub
                    End If
                Else
                    If TextBox19.Text = "" Then
                        If TextBox3.Text = jsfraction Then
                            Label79.Text = "لايمكن نقل حساب إلى الحساب نفسه الرجاء التأكد من صحة المعلومات"
                            GroupBox5.Visible = True
                            Button9.Select()
                            Exit Sub
                        End If
                    End If

                End If
                ' These enable states are set before the permission checks at the end, which can
                ' still switch Label29 off.
                Label29.Enabled = True
                Label30.Enabled = False
                Label32.Enabled = False
                Label33.Enabled = True
                Label31.Enabled = False

                ProgressBar1.Value = 30
                ' Follows the same order as the insert: sfraction first, then update_record1 with
                ' the extra form-level ser, then up_others for each detail table keyed by em.
                sfraction(jlink, jnumber)
                update_record1("treetable2", jnumber, jname, jlink, jsfraction, des, level1, snural, jcsnumber, jcdebitre, jcreditor, jslvl, jsdefult, ser)
                ProgressBar1.Value = 40
                up_others("smat", em)
                ProgressBar1.Value = 50
                up_others("sbon", em)
                ProgressBar1.Value = 65
                up_others("spromat", em)
                ProgressBar1.Value = 75
                up_others("ranom", em)


                ProgressBar1.Value = 65

            End If
            TreeView1.Nodes.Clear()
            tfra = "select * from treetable2 order by sfraction asc,snumber asc"
            Try

                ProgressBar1.Value = 50
                Dim da As New SqlDataAdapter(tfra, CSUD)
                da.TableMappings.Add("Table", "treetable2")
                da.Fill(ds)
                ' ImageList1 is attached here, so the ImageIndex values 1 to 3 set below refer to
                ' its images.
                TreeView1.ImageList = Me.ImageList1
                Dim drow As DataRow
                Dim lnt As Integer
                lnt = ds.Tables("treetable2").Rows.Count - 1
                ProgressBar1.Value = 80


                For iro As Integer = 0 To lnt
                    drow = ds.Tables("treetable2").Rows(iro)
                    ' Every row overwrites the form-level ch, so after the loop ch holds the last
                    ' row's schek, which the delete branch reads on a later commit. Rows with
                    ' schek 1 add to conter; all others add to length.
                    ch = drow("schek")
                    If ch = 1 Then
                        conter = conter + 1
                    Else
                        length = length + 1
                    End If

                    ' As in the earlier pass, curl is converted to a number for each comparison,
                    ' and a non-numeric value throws into the Catch.
                    Dim curl As String = drow("flength").ToString()
                    If curl = 1 Then
                        slink = TreeView1.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        slink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        slink.ForeColor = Color.Red
                        ' In this pass, schek 0 or 2 gives image 1, 1 gives image 3 and 3 gives
                        ' image 2. Any other value leaves the node's default image.
                        If ch = 0 Then
                            slink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            slink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            slink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            slink.ImageIndex = 2
                        End If
                        ProgressBar1.Value = 20

                    ElseIf curl = 2 Then
                        tlink = slink.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        tlink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        If ch = 0 Then
                            tlink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            tlink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            tlink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            tlink.ImageIndex = 2
                        End If

                        tlink.ForeColor = Color.ForestGreen
                        ProgressBar1.Value = 60
                    ElseIf curl = 3 Then
                        clink = tlink.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        clink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        If ch = 0 Then
                            clink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            clink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            clink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            clink.ImageIndex = 2
                        End If

                        clink.ForeColor = Color.Indigo
                        ProgressBar1.Value = 40
                    ElseIf curl = 4 Then
                        ulink = clink.Nodes.Add(drow(2).ToString().Trim & "  -" & drow(1).ToString().Trim())
                        ulink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        ulink.ForeColor = Color.Firebrick
                        If ch = 0 Then
                            ulink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            ulink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            ulink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            ulink.ImageIndex = 2
                        End If

                        ProgressBar1.Value = 80
                    ElseIf curl = 5 Then
                        elink = ulink.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        elink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        elink.ForeColor = Color.Indigo
                        If ch = 0 Then
                            elink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            elink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            elink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            elink.ImageIndex = 2
                        End If

                        ProgressBar1.Value = 60
                    ElseIf curl = 6 Then
                        ' Levels 6 and 7 exist only in this pass. A level-6 row hangs under the
                        ' latest level-5 node elink, and a level-7 row under the latest mlink.
                        mlink = elink.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        mlink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        mlink.ForeColor = Color.Indigo
                        If ch = 0 Then
                            mlink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            mlink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            mlink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            mlink.ImageIndex = 2
                        End If

                        ProgressBar1.Value = 60
                    ElseIf curl = 7 Then
                        flink = mlink.Nodes.Add(drow(2).ToString().Trim() & "  -" & drow(1).ToString().Trim())
                        flink.NodeFont = New Font("Traditional Arabic", 12, FontStyle.Bold)
                        flink.ForeColor = Color.Indigo
                        If ch = 0 Then
                            flink.ImageIndex = 1
                        ElseIf ch = 1 Then
                            flink.ImageIndex = 3
                        ElseIf ch = 2 Then
                            flink.ImageIndex = 1
                        ElseIf ch = 3 Then
                            flink.ImageIndex = 2
                        End If

                        ProgressBar1.Value = 60
                    End If


                Next
                TreeView1.ExpandAll()

            Catch sqlex As Exception
                MessageBox.Show(sqlex.Message)
            End Try
            ' Label22 shows how many rows have a schek other than 1, and Label4 how many have
            ' schek 1. If the query fails before the loop, both show 0.
            Label22.Text = length
            Label4.Text = conter

            If op_ki = 1 Then

                Try

                    ' After an insert, the next number is prepared by stepping the last character
                    ' of jnumber. Any error in this block only returns focus to the number box so
                    ' the user can type the number instead.
                    Dim tlen As String = jnumber.Substring(jnumber.Length - 1, 1)
                    Dim slen As String
                    Dim flen As String
                    Dim evlen As String
                    ' slen and flen, the second- and third-to-last characters, are read only for
                    ' numbers longer than three characters.
                    If jnumber.Length > 3 Then
                        slen = jnumber.Substring(jnumber.Length - 2, 1)
                        flen = jnumber.Substring(jnumber.Length - 3, 1)
                    End If
                    If reye IsNot Nothing Then evlen = jnumber.Substring(reye.Length, jnumber.Length - reye.Length)
                    ' And binds tighter than Or, so this tests for an ASCII letter A–Z or a–z. A
                    ' letter steps to the next code, e.g. "12a" becomes "12b", while "z" and "Z"
                    ' roll to "aa" and "AA", so "12z" becomes "12aa".
                    If AscW(tlen) >= 65 And AscW(tlen) <= 90 Or AscW(tlen) >= 97 And AscW(tlen) <= 122 Then
                        If tlen = "z" Then
                            jnumber = jnumber.Substring(0, jnumber.Length - 1) & "aa"
                        ElseIf tlen = "Z" Then
                            jnumber = jnumber.Substring(0, jnumber.Length - 1) & "AA"
                        Else
                            jnumber = jnumber.Substring(0, jnumber.Length - 1) & Chr(AscW(tlen) + 1)
                        End If
                    Else

                        ' tlen is text compared with 9, so VB converts it to a number; a final
                        ' character that is neither digit nor letter, such as "-", throws into the
                        ' Catch. Digits other than 9 step to the next character code, e.g. "A12"
                        ' becomes "A13".
                        If tlen = 9 Then
                            If evlen.Length = 1 Then
                                ' When evlen holds one character, a final 9 becomes 10, e.g. "A9"
                                ' becomes "A10". evlen is filled only when reye is set.
                                jnumber = jnumber.Substring(0, jnumber.Length - 1) & "10"
                            ElseIf evlen.Length = 2 Then
                                If slen = 9 Then
                                    ' A tail ending in 99 is replaced with 100 when slen is 9,
                                    ' e.g. "AB99" becomes "AB100".
                                    jnumber = jnumber.Substring(0, jnumber.Length - 2) & "100"
                                Else
                                    jnumber = jnumber.Substring(0, jnumber.Length - 2) & (slen + 10)
                                End If
                            End If
                        Else
                            jnumber = jnumber.Substring(0, jnumber.Length - 1) & Chr(AscW(tlen) + 1)
                        End If

                    End If
                    ' The suggested number is written back only for the TextBox1 group. TextBox19
                    ' is advanced separately below.
                    If TextBox1.Text <> "" Then TextBox1.Text = jnumber
                    ProgressBar1.Value = 80

                Catch SqlEx1 As Exception

                    If TextBox1.Text = "" Then
                        TextBox19.Focus()
                        TextBox19.SelectAll()

                    Else
                        TextBox1.Focus()
                        TextBox1.SelectAll()

                    End If
                End Try

                ' Clears the totals, the text fields and ComboBox2/3, and resets the radio pair,
                ' so the form is ready for the next insert.
                TextBox4.Text = "0"
                TextBox5.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = "0"
                Label9.Text = "0"
                Label12.Text = "0"
                Label17.Text = "0"
                Label20.Text = "0"
                Label23.Text = "0"
                Label36.Text = "0"
                Label44.Text = "0"
                Label46.Text = "0"
                Label48.Text = ""
                Label56.Text = "0"
                TextBox9.Text = ""
                TextBox13.Text = ""
                TextBox14.Text = ""
                ComboBox2.Text = ""
                ComboBox3.Text = ""
                RadioButton1.Checked = True
                RadioButton2.Checked = False
                ProgressBar1.Value = 40

                ' With GroupBox7 showing, focus goes to TextBox2 for the next name. Otherwise
                ' Label51's handler runs and TextBox19 is advanced numerically, e.g. "104" becomes
                ' 105; non-numeric text raises an error that the outer Catch reports.
                If GroupBox7.Visible = True Then
                    TextBox2.Focus()

                Else
                    Label51_Click(sender, e)
                    TextBox18.Focus()
                    ZW = TextBox19.Text
                    ZW = ZW + 1
                    TextBox19.Text = ZW
                End If

            End If


            ' The permission flags are applied last, so they override any enabling done above. A 0
            ' in uempa, uempd or uempu disables the matching label and menu item.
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
            ProgressBar1.Value = 90
            ProgressBar1.Visible = False
            ' op_ki is reset only on normal completion. The early returns and the outer Catch keep
            ' the current mode.
            op_ki = 0
        Catch textex As Exception
            ' Errors that no inner Try handles end here with their message, including those thrown
            ' by the helper calls above. Because the lines that hide the progress bar are skipped,
            ' it can stay visible.
            Dim textex1 As Exception = textex
            MsgBox(textex1.Message, MsgBoxStyle.Exclamation, "DorroRio - A1482")
        End Try
    End Sub

End Class
