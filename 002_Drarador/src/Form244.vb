' Builds a filter screen whose ComboBox3 lists every taa01 value read from table drarador026,
' after a show-all choice, and whose ComboBox1 offers numbered declaration entries. On load the
' form queries the table through one adapter and dataset, fills ComboBox3, and preselects the
' show-all entry and the quarterly period word in ComboBox1. When ComboBox1's selection changes,
' its items are rebuilt from the period word ComboBox3 shows: twelve entries for the monthly word,
' four for the quarterly word, and none otherwise. A failure while loading is reported in a
' message box instead of being thrown.
Imports System.Data.SqlClient

Partial Public Class Form244
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Filled only in Form244_Load; index 0 is the show-all entry whenever the query returns at
    ''' least one row, and the later items follow the row order of drarador026.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its items are replaced wholesale by ComboBox1_SelectedIndexChanged; its text is set directly
    ''' on load, so it shows the quarterly word before it holds any items.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label

    ''' <summary>
    ''' Query state is kept at form level and used only by Form244_Load; kk7 holds the last row
    ''' index, so it is -1 for an empty result.
    ''' </summary>
    Dim data_adapter7 As SqlDataAdapter
    Dim data_row7 As DataRow
    Dim strSQL7 As String
    Dim kk7 As Integer

    ''' <summary>
    ''' Sets the toolbar renderer and company label, then fills the filter list from every row of
    ''' drarador026, with the show-all entry first.
    ''' </summary>
    Private Sub Form244_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Restyles the toolbar with the professional renderer, using mnuColoring as its color
            ' table, and shows comp_name in the toolbar label.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Clearing first keeps a repeated load from appending a second copy of the list.
            ComboBox3.Items.Clear()
            strSQL7 = "select * from drarador026 "
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            ' With 3 rows kk7 is 2 and the loop runs for C = 0, 1 and 2, giving four items:
            ' show-all, then three taa01 values. With no rows kk7 is -1, so the loop never runs
            ' and the show-all entry is never added, although it is still set as the text below.
            kk7 = data_set7.Tables(0).Rows.Count - 1
            For C = 0 To kk7
                data_row7 = data_set7.Tables(0).Rows(C)
                ' The show-all entry is added on the first pass, so it always comes before the
                ' first row's value.
                If C = 0 Then ComboBox3.Items.Add("عرض الكل")
                ComboBox3.Items.Add(data_row7.Item("taa01"))
            Next
            ComboBox3.Text = "عرض الكل"
            ComboBox1.Text = "ربعي"
        Catch ex As Exception
            ' An error from the query or the fill stops the filling at that point and is shown
            ' with the A5310 tag; items added before the error stay in the list.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5310")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Clearing before adding means the list never builds up entries across selection changes.
        ' The checks below read ComboBox3, not ComboBox1, so the set offered depends on the other
        ' list's text.
        ComboBox1.Items.Clear()
        ' All twelve entries, first through twelfth, are offered only when ComboBox3 shows exactly
        ' the monthly word.
        If ComboBox3.Text = "شهري" Then
            ComboBox1.Items.Add("الاقرار الاول")
            ComboBox1.Items.Add("الاقرار الثاني")
            ComboBox1.Items.Add("الاقرار الثالث")
            ComboBox1.Items.Add("الاقرار الرابع")
            ComboBox1.Items.Add("الاقرار الخامس")
            ComboBox1.Items.Add("الاقرار السادس")
            ComboBox1.Items.Add("الاقرار السابع")
            ComboBox1.Items.Add("الاقرار الثامن")
            ComboBox1.Items.Add("الاقرار التاسع")
            ComboBox1.Items.Add("الاقرار العاشر")
            ComboBox1.Items.Add("الاقرار الحادي عشر")
            ComboBox1.Items.Add("الاقرار الثاني عشر")
        ElseIf ComboBox3.Text = "ربعي" Then
            ComboBox1.Items.Add("الاقرار الاول")
            ComboBox1.Items.Add("الاقرار الثاني")
            ComboBox1.Items.Add("الاقرار الثالث")
            ComboBox1.Items.Add("الاقرار الرابع")
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub
End Class
