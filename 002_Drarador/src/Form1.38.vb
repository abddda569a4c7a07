' Form1's main-window handlers: menu, toolbar and button clicks that open other forms, the log-in,
' the creation of a new company database and a few helpers. Most clicks are gated by a right flag
' held in a shared variable. When that flag is "0", the handler writes a refusal into Label120 and
' raises GroupBox5 instead of opening the form. Process7_Exited copies those flags from user_gaid,
' so the gated handlers only reflect the current user after it has run. Process4_Exited points the
' shared CSUD at the new database before any table routine runs, so insert_table_taa and
' insert_record_ug write there, while insert_record writes to the list database through CSDD.
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs Label18_Click with this handler's sender and event data, so this menu entry behaves
    ''' exactly as that label does, including any check it makes; ToolStripButton15 forwards to the
    ''' same place.
    ''' </summary>
    Private Sub ButtonItem40_Click(sender As Object, e As EventArgs) Handles ButtonItem40.Click
        Label18_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Same arrangement for Label19_Click, which ToolStripButton19 also forwards to, so the three
    ''' entries cannot drift apart.
    ''' </summary>
    Private Sub ButtonItem89_Click(sender As Object, e As EventArgs) Handles ButtonItem89.Click
        Label19_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Each click builds a new Form57 and shows it modelessly, so repeated clicks open separate
    ''' copies; the same holds for every handler here that does New and Show.
    ''' </summary>
    Private Sub ButtonItem125_Click(sender As Object, e As EventArgs) Handles ButtonItem125.Click
        Dim f As New Form57
        f.Show()
    End Sub
    ''' <summary>
    ''' Forwards to ButtonItem0103_Click, so the toolbar button and that menu item stay one action
    ''' with one place to change.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ButtonItem0103_Click(sender, e)
    End Sub
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        Label18_Click(sender, e)
    End Sub
    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        Label19_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Only the value "0" in uc50 refuses; "1", "2", an empty value or anything else opens Form13.
    ''' On refusal, GroupBox5 is made visible and brought to the front so the message in Label120
    ''' shows over whatever panel is on top.
    ''' </summary>
    Private Sub ButtonItem22_Click(sender As Object, e As EventArgs) Handles ButtonItem22.Click
        If uc50 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دليل مراكز الكلفة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form13()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form131 without consulting any right flag.
    ''' </summary>
    Private Sub ButtonItem20_Click(sender As Object, e As EventArgs) Handles ButtonItem20.Click
        Dim f As New Form131
        f.Show()
    End Sub
    ''' <summary>
    ''' uc85 gates Form256 in the same way: "0" refuses with the message in GroupBox5, any other
    ''' value opens the form.
    ''' </summary>
    Private Sub ButtonItem0307_Click(sender As Object, e As EventArgs) Handles ButtonItem0307.Click
        If uc85 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح اوامر الصرف"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form256()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' ButtonItem90, ButtonItem91 and ButtonItem92 open Form257, Form259 and Form101 with no right
    ''' check.
    ''' </summary>
    Private Sub ButtonItem90_Click(sender As Object, e As EventArgs) Handles ButtonItem90.Click
        Dim f As New Form257
        f.Show()
    End Sub
    Private Sub ButtonItem91_Click(sender As Object, e As EventArgs) Handles ButtonItem91.Click
        Dim f As New Form259
        f.Show()
    End Sub
    Private Sub ButtonItem92_Click(sender As Object, e As EventArgs) Handles ButtonItem92.Click
        Dim f As New Form101
        f.Show()
    End Sub
    ''' <summary>
    ''' uc21 gates Form130, the industrial sales invoice named in its refusal message; "0" refuses,
    ''' any other value opens it.
    ''' </summary>
    Private Sub ButtonItem29_Click(sender As Object, e As EventArgs) Handles ButtonItem29.Click
        If uc21 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فاتورة مبيعات صناعية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form130()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc62 gates Form143, the sales-order invoices named in the refusal message.
    ''' </summary>
    Private Sub ButtonItem37_Click(sender As Object, e As EventArgs) Handles ButtonItem37.Click
        If uc62 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير طلبات بيع"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form143()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc6 gates Form145, the delivery invoice of the refusal message.
    ''' </summary>
    Private Sub ButtonItem38_Click(sender As Object, e As EventArgs) Handles ButtonItem38.Click
        If uc6 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فاتورة تسليم"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form145()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Here the gate is ufirsts, one of the named flags read at log-in rather than a numbered uc
    ''' flag. It gates Form80, whose column-width settings Process4_Exited seeds for a new company.
    ''' </summary>
    Private Sub ButtonItem0408_Click(sender As Object, e As EventArgs) Handles ButtonItem0408.Click
        If ufirsts = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فاتورة بضاعة أول مدة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form80()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc73 gates Form4; a refused click leaves no form open and only changes Label120 and
    ''' GroupBox5.
    ''' </summary>
    Private Sub ButtonItem0412_Click(sender As Object, e As EventArgs) Handles ButtonItem0412.Click
        If uc73 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير تكليف"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form4()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc11 gates Form74, the general manufacturing invoices of the refusal message.
    ''' </summary>
    Private Sub ButtonItem0410_Click(sender As Object, e As EventArgs) Handles ButtonItem0410.Click
        If uc11 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير التصنيع العامة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form74()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc105 gates Form56, the guide of industrial models named in the message.
    ''' </summary>
    Private Sub ButtonItem30_Click(sender As Object, e As EventArgs) Handles ButtonItem30.Click
        If uc105 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دليل النماذج الصناعية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form56()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc191 gates Form148; the flag number is independent of the form number.
    ''' </summary>
    Private Sub ButtonItem42_Click(sender As Object, e As EventArgs) Handles ButtonItem42.Click
        If uc191 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير تصنيع نموذج صناعي"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form148()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc32 gates Form137, the guide of industrial templates.
    ''' </summary>
    Private Sub ButtonItem35_Click(sender As Object, e As EventArgs) Handles ButtonItem35.Click
        If uc32 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دليل القوالب الصناعية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form137()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Forwards to ButtonItem97_Click, so this entry takes whatever checks and form that handler
    ''' has.
    ''' </summary>
    Private Sub ButtonItem36_Click(sender As Object, e As EventArgs) Handles ButtonItem36.Click
        ButtonItem97_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The named flag uashows gates Form33, the detailed account statement of the message.
    ''' </summary>
    Private Sub ButtonItem93_Click(sender As Object, e As EventArgs) Handles ButtonItem93.Click
        If uashows = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف حساب تفصيلي"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form33()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uscals gates Form153, the trial balance of the message.
    ''' </summary>
    Private Sub ButtonItem0706_Click(sender As Object, e As EventArgs) Handles ButtonItem0706.Click
        If uscals = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح ميزان المراجعة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form153()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc120 gates Form19, the cost-centre ledger, and ButtonItem31 below uses uc122 for the
    ''' cost-centre trial balance; the two cost-centre reports have separate rights.
    ''' </summary>
    Private Sub ButtonItem21_Click(sender As Object, e As EventArgs) Handles ButtonItem21.Click
        If uc120 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دفتر استاذ مركز كلفة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form19()
            myform.Show()
        End If
    End Sub
    Private Sub ButtonItem31_Click(sender As Object, e As EventArgs) Handles ButtonItem31.Click
        If uc122 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح ميزان المراجعة لمراكز الكلفة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form140()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' umpros gates Form47; ButtonItem0708 opens the same Form47 under ummovs, so a user whose
    ''' either flag is not "0" reaches that form through the matching entry.
    ''' </summary>
    Private Sub ButtonItem0707_Click(sender As Object, e As EventArgs) Handles ButtonItem0707.Click
        If umpros = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح الحسابات الأكثر ربحاً"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form47()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form47 exactly as ButtonItem0707 does; nothing passed to the form tells the two
    ''' entries apart, only the flag checked before opening differs.
    ''' </summary>
    Private Sub ButtonItem0708_Click(sender As Object, e As EventArgs) Handles ButtonItem0708.Click
        If ummovs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح الحسابات الأكثر حركة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form47()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uages gates Form207, the account-balance movement analysis of the message.
    ''' </summary>
    Private Sub ButtonItem0709_Click(sender As Object, e As EventArgs) Handles ButtonItem0709.Click
        If uages = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير تحليل حركة رصيد حساب"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form207()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uballs gates Form24, the account balance matching of the message.
    ''' </summary>
    Private Sub ButtonItem0710_Click(sender As Object, e As EventArgs) Handles ButtonItem0710.Click
        If uballs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مطابقة رصيد الحساب"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form24()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uovers gates Form25, the accounts over their allotted credit.
    ''' </summary>
    Private Sub ButtonItem0711_Click(sender As Object, e As EventArgs) Handles ButtonItem0711.Click
        If uovers = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح الحسابات التي تجاوزت الاعتماد المخصص"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form25()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form244 with no right check.
    ''' </summary>
    Private Sub ButtonItem115_Click(sender As Object, e As EventArgs) Handles ButtonItem115.Click
        Dim f As New Form244
        f.Show()
    End Sub
    ''' <summary>
    ''' uc124 gates Form156. ButtonItem46 below opens Form156 directly without looking at any flag,
    ''' so the two entries differ only in that check.
    ''' </summary>
    Private Sub ButtonItem45_Click(sender As Object, e As EventArgs) Handles ButtonItem45.Click
        If uc124 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير حركة العملاء للمندوبين"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form156()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' uc126 gates Form15, the monthly customer sales analysis for agents.
    ''' </summary>
    Private Sub ButtonItem88_Click(sender As Object, e As EventArgs) Handles ButtonItem88.Click
        If uc126 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير تحليل مبيعات العملاء الشهرية للمندوبين"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form15()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form156 directly; unlike ButtonItem45, no right flag is consulted.
    ''' </summary>
    Private Sub ButtonItem46_Click(sender As Object, e As EventArgs) Handles ButtonItem46.Click
        Dim f As New Form156
        f.Show()
    End Sub
    ''' <summary>
    ''' ButtonItem119, ButtonItem126, ButtonItem82, ButtonItem19, ButtonItem39 and ButtonItem24 open
    ''' their forms with no right check; only the handlers that test a flag can refuse.
    ''' </summary>
    Private Sub ButtonItem119_Click(sender As Object, e As EventArgs) Handles ButtonItem119.Click
        Dim f As New Form231
        f.Show()
    End Sub
    Private Sub ButtonItem126_Click(sender As Object, e As EventArgs) Handles ButtonItem126.Click
        Dim f As New Form106
        f.Show()
    End Sub
    Private Sub ButtonItem82_Click(sender As Object, e As EventArgs) Handles ButtonItem82.Click
        Dim f As New Form240
        f.Show()
    End Sub
    Private Sub ButtonItem19_Click(sender As Object, e As EventArgs) Handles ButtonItem19.Click
        Dim f As New Form82
        f.Show()
    End Sub
    Private Sub ButtonItem39_Click(sender As Object, e As EventArgs) Handles ButtonItem39.Click
        Dim f As New Form239
        f.Show()
    End Sub
    Private Sub ButtonItem24_Click(sender As Object, e As EventArgs) Handles ButtonItem24.Click
        Dim f As New Form95
        f.Show()
    End Sub
    ''' <summary>
    ''' uc180 gates Form169, the payroll of the refusal message.
    ''' </summary>
    Private Sub ButtonItem43_Click(sender As Object, e As EventArgs) Handles ButtonItem43.Click
        If uc180 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مسير الرواتب"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form169()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form255 with no right check.
    ''' </summary>
    Private Sub ButtonItem65_Click(sender As Object, e As EventArgs) Handles ButtonItem65.Click
        Dim f As New Form255
        f.Show()
    End Sub
    ''' <summary>
    ''' Opens Form5. ButtonItem0904, ButtonItem0905, ButtonItem0907, ButtonItem0908 and
    ''' ButtonItem0909 all forward here, so six entries open Form5 the same way and a change here
    ''' affects all of them.
    ''' </summary>
    Private Sub ButtonItem0901_Click(sender As Object, e As EventArgs) Handles ButtonItem0901.Click
        Dim f As New Form5
        f.Show()
    End Sub
    ''' <summary>
    ''' ButtonItem0906, ButtonItem33, ButtonItem41, ButtonItem44 and ButtonItem25 each open a new
    ''' copy of their form with no right check.
    ''' </summary>
    Private Sub ButtonItem0906_Click(sender As Object, e As EventArgs) Handles ButtonItem0906.Click
        Dim f As New Form144
        f.Show()
    End Sub
    Private Sub ButtonItem33_Click(sender As Object, e As EventArgs) Handles ButtonItem33.Click
        Dim f As New Form149
        f.Show()
    End Sub
    Private Sub ButtonItem41_Click(sender As Object, e As EventArgs) Handles ButtonItem41.Click
        Dim f As New Form88
        f.Show()
    End Sub
    Private Sub ButtonItem44_Click(sender As Object, e As EventArgs) Handles ButtonItem44.Click
        Dim f As New Form111
        f.Show()
    End Sub
    Private Sub ButtonItem25_Click(sender As Object, e As EventArgs) Handles ButtonItem25.Click
        Dim f As New Form108
        f.Show()
    End Sub
    ''' <summary>
    ''' Each of these forwarding handlers passes its own sender, so ButtonItem0901_Click sees which
    ''' entry was clicked, though it does not use it.
    ''' </summary>
    Private Sub ButtonItem0904_Click(sender As Object, e As EventArgs) Handles ButtonItem0904.Click
        ButtonItem0901_Click(sender, e)
    End Sub
    Private Sub ButtonItem0905_Click(sender As Object, e As EventArgs) Handles ButtonItem0905.Click
        ButtonItem0901_Click(sender, e)
    End Sub
    Private Sub ButtonItem0907_Click(sender As Object, e As EventArgs) Handles ButtonItem0907.Click
        ButtonItem0901_Click(sender, e)
    End Sub
    Private Sub ButtonItem0908_Click(sender As Object, e As EventArgs) Handles ButtonItem0908.Click
        ButtonItem0901_Click(sender, e)
    End Sub
    Private Sub ButtonItem0909_Click(sender As Object, e As EventArgs) Handles ButtonItem0909.Click
        ButtonItem0901_Click(sender, e)
    End Sub
    ''' <summary>
    ''' ButtonItem4001, ButtonItem4002, ButtonItem23, ButtonItem4003 and ButtonItem5 open Form89,
    ''' Form90, Form87, Form91 and Form93 with no right check.
    ''' </summary>
    Private Sub ButtonItem4001_Click(sender As Object, e As EventArgs) Handles ButtonItem4001.Click
        Dim f As New Form89
        f.Show()
    End Sub
    Private Sub ButtonItem4002_Click(sender As Object, e As EventArgs) Handles ButtonItem4002.Click
        Dim f As New Form90
        f.Show()
    End Sub
    Private Sub ButtonItem23_Click(sender As Object, e As EventArgs) Handles ButtonItem23.Click
        Dim f As New Form87
        f.Show()
    End Sub
    Private Sub ButtonItem4003_Click(sender As Object, e As EventArgs) Handles ButtonItem4003.Click
        Dim f As New Form91
        f.Show()
    End Sub
    Private Sub ButtonItem5_Click(sender As Object, e As EventArgs) Handles ButtonItem5.Click
        Dim f As New Form93
        f.Show()
    End Sub
    ''' <summary>
    ''' Opens Form128. ButtonItem0802, ButtonItem32, ButtonItem0803 and ButtonItem0804 forward here,
    ''' so five entries share this one action.
    ''' </summary>
    Private Sub ButtonItem0801_Click(sender As Object, e As EventArgs) Handles ButtonItem0801.Click
        Dim f As New Form128
        f.Show()
    End Sub
    Private Sub ButtonItem0802_Click(sender As Object, e As EventArgs) Handles ButtonItem0802.Click
        ButtonItem0801_Click(sender, e)
    End Sub
    Private Sub ButtonItem32_Click(sender As Object, e As EventArgs) Handles ButtonItem32.Click
        ButtonItem0801_Click(sender, e)
    End Sub
    Private Sub ButtonItem0803_Click(sender As Object, e As EventArgs) Handles ButtonItem0803.Click
        ButtonItem0801_Click(sender, e)
    End Sub
    Private Sub ButtonItem0804_Click(sender As Object, e As EventArgs) Handles ButtonItem0804.Click
        ButtonItem0801_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Opens Form184 with no right check.
    ''' </summary>
    Private Sub ButtonItem27_Click(sender As Object, e As EventArgs) Handles ButtonItem27.Click
        Dim f As New Form184
        f.Show()
    End Sub
    ''' <summary>
    ''' This gated form uses Exit Sub after the refusal instead of Else. Form17 serves four reports
    ''' from four entries, and only the text put into its Label20 differs: balance sheet here, then
    ''' profit and loss, trading and manufacturing.
    ''' </summary>
    Private Sub ButtonItem1201_Click(sender As Object, e As EventArgs) Handles ButtonItem1201.Click
        If ubalances = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير الميزانية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form17
        ' Label20 is set before Show, so its text is already in place when Form17's Load runs on
        ' that first Show.
        f.Label20.Text = "ميزانية"
        f.Show()
    End Sub
    ''' <summary>
    ''' uprofs gates the profit-and-loss variant of Form17.
    ''' </summary>
    Private Sub ButtonItem1202_Click(sender As Object, e As EventArgs) Handles ButtonItem1202.Click
        If uprofs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح حساب الأرباح والخسائر"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form17
        f.Label20.Text = "أرباح وخسائر"
        f.Show()
    End Sub
    ''' <summary>
    ''' ubays gates the trading variant of Form17.
    ''' </summary>
    Private Sub ButtonItem1203_Click(sender As Object, e As EventArgs) Handles ButtonItem1203.Click
        If ubays = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح حساب المتاجرة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim f As New Form17
        f.Label20.Text = "متاجرة"
        f.Show()
    End Sub
    ''' <summary>
    ''' The manufacturing variant of Form17 is opened without any right check, unlike the other
    ''' three.
    ''' </summary>
    Private Sub ButtonItem1204_Click(sender As Object, e As EventArgs) Handles ButtonItem1204.Click
        Dim f As New Form17
        f.Label20.Text = "تصنيع"
        f.Show()
    End Sub
    ''' <summary>
    ''' ucds gates Form10; ButtonItem1302 checks the same ucds for Form72, so one flag controls both
    ''' option screens.
    ''' </summary>
    Private Sub ButtonItem1301_Click(sender As Object, e As EventArgs) Handles ButtonItem1301.Click
        If ucds = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح خيارات الملف"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form10()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same ucds flag as ButtonItem1301, here for Form72, the invoice options whose saved values
    ''' Process4_Exited's defaults follow.
    ''' </summary>
    Private Sub ButtonItem1302_Click(sender As Object, e As EventArgs) Handles ButtonItem1302.Click
        If ucds = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح خيارات الفواتير"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form72()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' ugs gates Form212, users and rights, the screen whose values become the user_gaid flags read
    ''' at log-in.
    ''' </summary>
    Private Sub ButtonItem1303_Click(sender As Object, e As EventArgs) Handles ButtonItem1303.Click
        If ugs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح ادارة المستخدمين والصلاحيات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form212()
            myform.Show()
        End If
    End Sub
    ''' <summary>
    ''' ButtonItem1503, ButtonItem1504 and ButtonItem1505 open Form60, Form107 and Form258 with no
    ''' right check.
    ''' </summary>
    Private Sub ButtonItem1503_Click(sender As Object, e As EventArgs) Handles ButtonItem1503.Click
        Dim f As New Form60
        f.Show()
    End Sub
    Private Sub ButtonItem1504_Click(sender As Object, e As EventArgs) Handles ButtonItem1504.Click
        Dim f As New Form107
        f.Show()
    End Sub
    Private Sub ButtonItem1505_Click(sender As Object, e As EventArgs) Handles ButtonItem1505.Click
        Dim f As New Form258
        f.Show()
    End Sub
    ''' <summary>
    ''' Opens Form69; double-clicking PictureBox3 opens Form69 the same way.
    ''' </summary>
    Private Sub ButtonItem1701_Click(sender As Object, e As EventArgs) Handles ButtonItem1701.Click
        Dim f As New Form69
        f.Show()
    End Sub
    Private Sub ButtonItem1702_Click(sender As Object, e As EventArgs) Handles ButtonItem1702.Click
        Dim f As New Form30
        f.Show()
    End Sub
    ''' <summary>
    ''' Forwards to ButtonItem67_Click so the button and the menu item share one action.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ButtonItem67_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Process.Start with the bare name "notepad.exe" relies on Windows finding it on its search
    ''' path. A failure is caught and shown with code A2032, not raised.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            System.Diagnostics.Process.Start("notepad.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2032")
        End Try
    End Sub
    Private Sub PictureBox3_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox3.DoubleClick
        Dim f As New Form69
        f.Show()
    End Sub
    ''' <summary>
    ''' Each click flips Panel8's visibility. BringToFront runs in both states, which only matters
    ''' when the panel has just become visible.
    ''' </summary>
    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        Panel8.Visible = Not Panel8.Visible
        Panel8.BringToFront()
    End Sub
    ''' <summary>
    ''' Ten fix routines run one after another on the UI thread under the wait cursor. No Try
    ''' surrounds them: if one throws, the ones after it do not run and the cursor is not reset
    ''' here.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Cursor = Cursors.WaitCursor
        fix_A00001() : fix_A00002() : fix_A00003() : fix_A00004() : fix_A00005() : fix_A00006()
        fix_A00009() : fix_A00010() : fix_A00011() : fix_A00016()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Four other fix routines, with the same arrangement and the same behaviour when one throws.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Cursor = Cursors.WaitCursor
        fix_A00007() : fix_A00008() : fix_A00012() : fix_A00013()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Three more fix routines, again in the listed order under the wait cursor.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Cursor = Cursors.WaitCursor
        fix_A00014() : fix_A00015() : fix_A00017()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' uc104 "2" leaves without doing anything; the log-in uses the same value to keep ButtonItem34
    ''' disabled. Otherwise desk takes 4 before desktop() runs, and Label9 shows comp_name again
    ''' afterwards.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If uc104 = "2" Then
            Exit Sub
        End If
        desk = 4
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        ' When demo1 is 1, the status label shows tarkhname and GroupBox9 is raised; when it is
        ' "0", GroupBox9 is hidden; any other value leaves GroupBox9 as it was. StatusStrip1 goes
        ' to the front last, so GroupBox9 cannot cover it.
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    ''' <summary>
    ''' Acts only when lviw is 0 and the box has just become checked; unchecking does nothing.
    ''' CreateSubKey runs first because OpenSubKey returns Nothing for a missing key, and SetValue
    ''' would then fail. The choice is stored twice: "Program Language" under SettingsKey, and
    ''' close_lan through SaveSetting.
    ''' </summary>
    Private Sub CheckBoxItem1_CheckedChanged(sender As Object, e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles CheckBoxItem1.CheckedChanged
        If lviw = 0 AndAlso CheckBoxItem1.Checked Then
            dont_bak = 1
            My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
            My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True).SetValue("Program Language", "de")
            ' close_lan 1 goes with "de" here and 2 with "En" in CheckBoxItem2; Process7_Exited
            ' shows its English message only when close_lan is "2".
            close_lan = 1
            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
            ' dont_bak and AppRestart are set before Application.Restart is called, so they
            ' already hold while the forms close for the restart.
            AppRestart = True
            Application.Restart()
            CheckBoxItem2.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of CheckBoxItem1 for "En" and close_lan 2, under the same lviw guard and with the
    ''' same key creation before the write.
    ''' </summary>
    Private Sub CheckBoxItem2_CheckedChanged(sender As Object, e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles CheckBoxItem2.CheckedChanged
        If lviw = 0 AndAlso CheckBoxItem2.Checked Then
            dont_bak = 1
            My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
            My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True).SetValue("Program Language", "En")
            close_lan = 2
            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
            AppRestart = True
            Application.Restart()
            CheckBoxItem1.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Each currency name gives its ISO 4217 code in ComboBox7; a name not listed leaves ComboBox7
    ''' unchanged. ComboBox7's handler maps back, so picking "USD" sets ComboBox3 to "دولار", and
    ''' this handler sets "USD" again; that value is already there, so the pair settles after one
    ''' round.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox3.Text = "ليرة سورية" Then
            ComboBox7.Text = "SYP"
        ElseIf ComboBox3.Text = "ليرة لبنانية" Then
            ComboBox7.Text = "LBP"
        ElseIf ComboBox3.Text = "درهم اماراتي" Then
            ComboBox7.Text = "AED"
        ElseIf ComboBox3.Text = "ريال سعودي" Then
            ComboBox7.Text = "SAR"
        ElseIf ComboBox3.Text = "ريال قطري" Then
            ComboBox7.Text = "QAR"
        ElseIf ComboBox3.Text = "ريال عماني" Then
            ComboBox7.Text = "OMR"
        ElseIf ComboBox3.Text = "دينار كويتي" Then
            ComboBox7.Text = "KWD"
        ElseIf ComboBox3.Text = "دينار أردني" Then
            ComboBox7.Text = "JOD"
        ElseIf ComboBox3.Text = "دينار ليبي" Then
            ComboBox7.Text = "LYD"
        ElseIf ComboBox3.Text = "دينار عراقي" Then
            ComboBox7.Text = "IQD"
        ElseIf ComboBox3.Text = "جنيه مصري" Then
            ComboBox7.Text = "EGP"
        ElseIf ComboBox3.Text = "دولار" Then
            ComboBox7.Text = "USD"
        ElseIf ComboBox3.Text = "يورو" Then
            ComboBox7.Text = "EUR"
        End If
    End Sub
    ''' <summary>
    ''' The reverse of ComboBox3's mapping over the same thirteen pairs; a code not listed leaves
    ''' ComboBox3 unchanged.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If ComboBox7.Text = "SYP" Then
            ComboBox3.Text = "ليرة سورية"
        ElseIf ComboBox7.Text = "LBP" Then
            ComboBox3.Text = "ليرة لبنانية"
        ElseIf ComboBox7.Text = "AED" Then
            ComboBox3.Text = "درهم اماراتي"
        ElseIf ComboBox7.Text = "SAR" Then
            ComboBox3.Text = "ريال سعودي"
        ElseIf ComboBox7.Text = "QAR" Then
            ComboBox3.Text = "ريال قطري"
        ElseIf ComboBox7.Text = "OMR" Then
            ComboBox3.Text = "ريال عماني"
        ElseIf ComboBox7.Text = "KWD" Then
            ComboBox3.Text = "دينار كويتي"
        ElseIf ComboBox7.Text = "JOD" Then
            ComboBox3.Text = "دينار أردني"
        ElseIf ComboBox7.Text = "LYD" Then
            ComboBox3.Text = "دينار ليبي"
        ElseIf ComboBox7.Text = "IQD" Then
            ComboBox3.Text = "دينار عراقي"
        ElseIf ComboBox7.Text = "EGP" Then
            ComboBox3.Text = "جنيه مصري"
        ElseIf ComboBox7.Text = "USD" Then
            ComboBox3.Text = "دولار"
        ElseIf ComboBox7.Text = "EUR" Then
            ComboBox3.Text = "يورو"
        End If
    End Sub
    ''' <summary>
    ''' Each calendar has an Arabic and an English item text, matched exactly, and both give the
    ''' same d_type. A text matched by neither leaves d_type empty, so neither d_type_last nor the
    ''' registry changes. Example: "Hijri Calendar" gives "6", kept in d_type_last and written as
    ''' iCalendarType.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim d_type As String = ""
        If ComboBox5.Text = "التقويم الميلادي العربي" Or ComboBox5.Text = "Gregorian calendar Arab" Then
            d_type = "10"
        ElseIf ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)" Or ComboBox5.Text = "Gregorian calendar Arabic - English name" Then
            d_type = "1"
        ElseIf ComboBox5.Text = "التقويم الميلادي العربي (تسمية فرنسي)" Or ComboBox5.Text = "Gregorian calendar Arabic - French name" Then
            d_type = "12"
        ElseIf ComboBox5.Text = "التقويم الميلادي الإنجليزية" Or ComboBox5.Text = "English Gregorian calendar" Then
            d_type = "2"
        ElseIf ComboBox5.Text = "التقويم الهجري" Or ComboBox5.Text = "Hijri Calendar" Then
            d_type = "6"
        ElseIf ComboBox5.Text = "تقويم  ام القرى" Or ComboBox5.Text = "Umm al-Qura calendar" Then
            d_type = "0"
        End If
        If d_type <> "" Then
            d_type_last = d_type
            ' The value goes into the current Windows user's regional settings under Control
            ' Panel\International rather than the program's own key, so it changes the calendar
            ' type for that Windows user.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "iCalendarType", d_type)
        End If
    End Sub
    ''' <summary>
    ''' Choosing another user empties TextBox2 and moves the focus there, so a password typed for
    ''' one user is not kept for the next.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        TextBox2.Text = ""
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Sorting reorders the rows, so the row colours and the row numbers are recomputed in the new
    ''' order, colours first.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView1(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited
    End Sub
    Private Sub Process10_Exited(sender As Object, e As EventArgs) Handles Process10.Exited
    End Sub
    Private Sub Process12_Exited(sender As Object, e As EventArgs) Handles Process12.Exited
    End Sub

    ''' <summary>
    ''' Log-in of GroupBox1: checks the user chosen in ComboBox10 (only an active one, uc190 1, as the list offers) and the password in TextBox2 against
    ''' user_gaid of the database chosen in ComboBox4 (CSUD is already set by ComboBox4), loads that
    ''' user's rights and settings, records the opening in data_base and opens the menus the rights
    ''' allow; chek_ver then applies the edition.
    ''' </summary>
    Private Sub Process7_Exited(sender As Object, e As EventArgs) Handles Process7.Exited
        Try
            ' The user name is passed as a parameter, and only rows whose uc190 is '1' are read,
            ' so an inactive user never matches, even with the right password.
            strSQL2 = "select * from user_gaid where uname = @uname and uc190 = '1'"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uname", ComboBox10.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the index of the last row fetched, and -1 when there is none; with several
            ' active rows of the same name, the last one is the one checked.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
            End If
            ' OrElse keeps data_row2 unread when nothing matched. Both sides are trimmed, so
            ' leading or trailing spaces in the entry or in the stored upass are ignored.
            If kk2 < 0 OrElse TextBox2.Text.Trim <> CStr(data_row2.Item("upass")).Trim Then
                ' close_lan "2", set when English is chosen, picks the English message; any other
                ' value gives the Arabic one.
                If close_lan = "2" Then
                    MsgBox("Please check the user name or the password", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Else
                    MsgBox("الرجاء التأكد من اسم المستخدم أو كلمة السر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                ' A failed attempt leaves the password box empty and focused and ends here, before
                ' any user data or right is loaded.
                TextBox2.Text = ""
                TextBox2.Focus()
                Exit Sub
            End If
            ' user_name and pass_word are taken before the rights, so they hold even if the rights
            ' block below stops part way.
            user_name = data_row2.Item("uname")
            pass_word = data_row2.Item("upass")
            ' The flags are copied in the order written. If a column is missing or a value cannot
            ' be assigned, the exception ends this block at that point, the later flags keep their
            ' previous values, and the log-in goes on.
            Try
                upchang = data_row2.Item("upchang") : ugs = data_row2.Item("ugs") : uacounts = data_row2.Item("uacounts") : uacounta = data_row2.Item("uacounta") : uacountu = data_row2.Item("uacountu") : uacountd = data_row2.Item("uacountd")
                uacountp = data_row2.Item("uacountp") : umats = data_row2.Item("umats") : umata = data_row2.Item("umata") : umatu = data_row2.Item("umatu") : umatd = data_row2.Item("umatd") : umatp = data_row2.Item("umatp")
                uaddrs = data_row2.Item("uaddrs") : uaddra = data_row2.Item("uaddra") : uaddru = data_row2.Item("uaddru") : uaddrd = data_row2.Item("uaddrd") : uaddrp = data_row2.Item("uaddrp") : uemps = data_row2.Item("uemps")
                uempa = data_row2.Item("uempa") : uempu = data_row2.Item("uempu") : uempd = data_row2.Item("uempd") : uempp = data_row2.Item("uempp") : usells = data_row2.Item("usells") : usella = data_row2.Item("usella")
                usellu = data_row2.Item("usellu") : uselld = data_row2.Item("uselld") : usellp = data_row2.Item("usellp") : ubuys = data_row2.Item("ubuys") : ubuya = data_row2.Item("ubuya") : ubuyu = data_row2.Item("ubuyu")
                ubuyd = data_row2.Item("ubuyd") : ubuyp = data_row2.Item("ubuyp") : uresells = data_row2.Item("uresells") : uresella = data_row2.Item("uresella") : uresellu = data_row2.Item("uresellu") : ureselld = data_row2.Item("ureselld")
                uresellp = data_row2.Item("uresellp") : urebuys = data_row2.Item("urebuys") : urebuya = data_row2.Item("urebuya") : urebuyu = data_row2.Item("urebuyu") : urebuyd = data_row2.Item("urebuyd") : urebuyp = data_row2.Item("urebuyp")
                ufirsts = data_row2.Item("ufirsts") : ufirsta = data_row2.Item("ufirsta") : ufirstu = data_row2.Item("ufirstu") : ufirstd = data_row2.Item("ufirstd") : ufirstp = data_row2.Item("ufirstp") : ubonds = data_row2.Item("ubonds")
                ubonda = data_row2.Item("ubonda") : ubondu = data_row2.Item("ubondu") : ubondd = data_row2.Item("ubondd") : ubondp = data_row2.Item("ubondp") : ugets = data_row2.Item("ugets") : ugeta = data_row2.Item("ugeta")
                ugetu = data_row2.Item("ugetu") : ugetd = data_row2.Item("ugetd") : ugetp = data_row2.Item("ugetp") : upays = data_row2.Item("upays") : upaya = data_row2.Item("upaya") : upayu = data_row2.Item("upayu")
                upayd = data_row2.Item("upayd") : upayp = data_row2.Item("upayp") : ubals = data_row2.Item("ubals") : ubala = data_row2.Item("ubala") : ubalu = data_row2.Item("ubalu") : ubald = data_row2.Item("ubald")
                ubalp = data_row2.Item("ubalp") : udailys = data_row2.Item("udailys") : udailya = data_row2.Item("udailya") : udailyu = data_row2.Item("udailyu") : udailyd = data_row2.Item("udailyd") : udailyp = data_row2.Item("udailyp")
                ufbonds = data_row2.Item("ufbonds") : ufbonda = data_row2.Item("ufbonda") : ufbondu = data_row2.Item("ufbondu") : ufbondd = data_row2.Item("ufbondd") : ufbondp = data_row2.Item("ufbondp") : ubshows = data_row2.Item("ubshows")
                ubshowp = data_row2.Item("ubshowp") : uashows = data_row2.Item("uashows") : uashowp = data_row2.Item("uashowp") : uscals = data_row2.Item("uscals") : uscalp = data_row2.Item("uscalp") : uages = data_row2.Item("uages")
                uagep = data_row2.Item("uagep") : utbs = data_row2.Item("utbs") : utbp = data_row2.Item("utbp") : ummovs = data_row2.Item("ummovs") : ummovp = data_row2.Item("ummovp") : umpros = data_row2.Item("umpros")
                umprop = data_row2.Item("umprop") : uballs = data_row2.Item("uballs") : uballp = data_row2.Item("uballp") : uovers = data_row2.Item("uovers") : uoverp = data_row2.Item("uoverp") : uminvs = data_row2.Item("uminvs")
                uminvp = data_row2.Item("uminvp") : umstills = data_row2.Item("umstills") : umstillp = data_row2.Item("umstillp") : umshorts = data_row2.Item("umshorts") : umshortp = data_row2.Item("umshortp") : ummprofs = data_row2.Item("ummprofs")
                ummprofp = data_row2.Item("ummprofp") : umatmovs = data_row2.Item("umatmovs") : umatmovp = data_row2.Item("umatmovp") : ucdraws = data_row2.Item("ucdraws") : ucdrawp = data_row2.Item("ucdrawp") : umovers = data_row2.Item("umovers")
                umoverp = data_row2.Item("umoverp") : ummmovs = data_row2.Item("ummmovs") : ummmovp = data_row2.Item("ummmovp") : ubalances = data_row2.Item("ubalances") : ubalancep = data_row2.Item("ubalancep") : uprofs = data_row2.Item("uprofs")
                uprofp = data_row2.Item("uprofp") : ubays = data_row2.Item("ubays") : ubayp = data_row2.Item("ubayp") : udbooks = data_row2.Item("udbooks") : udbookp = data_row2.Item("udbookp") : ubprofs = data_row2.Item("ubprofs")
                ubprofp = data_row2.Item("ubprofp") : umprofs = data_row2.Item("umprofs") : umprofp = data_row2.Item("umprofp") : utrads = data_row2.Item("utrads") : utradp = data_row2.Item("utradp") : uplists = data_row2.Item("uplists")
                uplistp = data_row2.Item("uplistp") : urank = data_row2.Item("urank") : ucds = data_row2.Item("ucds") : ucda = data_row2.Item("ucda") : ucdu = data_row2.Item("ucdu") : ucdd = data_row2.Item("ucdd")
                ucdp = data_row2.Item("ucdp") : ucbs = data_row2.Item("ucbs") : ucba = data_row2.Item("ucba") : ucbu = data_row2.Item("ucbu") : ucbd = data_row2.Item("ucbd") : ucbp = data_row2.Item("ucbp")
                ucss = data_row2.Item("ucss") : ucsa = data_row2.Item("ucsa") : ucsu = data_row2.Item("ucsu") : ucsd = data_row2.Item("ucsd") : ucsp = data_row2.Item("ucsp") : ucbos = data_row2.Item("ucbos")
                ucbop = data_row2.Item("ucbop") : ucprs = data_row2.Item("ucprs") : ucprp = data_row2.Item("ucprp") : ucpr1s = data_row2.Item("ucpr1s") : ucpr1p = data_row2.Item("ucpr1p") : uc1 = data_row2.Item("uc1")
                uc2 = data_row2.Item("uc2") : uc3 = data_row2.Item("uc3") : uc4 = data_row2.Item("uc4") : uc5 = data_row2.Item("uc5") : uc6 = data_row2.Item("uc6") : uc7 = data_row2.Item("uc7")
                uc8 = data_row2.Item("uc8") : uc9 = data_row2.Item("uc9") : uc10 = data_row2.Item("uc10") : uc11 = data_row2.Item("uc11") : uc12 = data_row2.Item("uc12") : uc13 = data_row2.Item("uc13")
                uc14 = data_row2.Item("uc14") : uc15 = data_row2.Item("uc15") : uc16 = data_row2.Item("uc16") : uc17 = data_row2.Item("uc17") : uc18 = data_row2.Item("uc18") : uc19 = data_row2.Item("uc19")
                uc20 = data_row2.Item("uc20") : uc21 = data_row2.Item("uc21") : uc22 = data_row2.Item("uc22") : uc23 = data_row2.Item("uc23") : uc24 = data_row2.Item("uc24") : uc25 = data_row2.Item("uc25")
                uc26 = data_row2.Item("uc26") : uc27 = data_row2.Item("uc27") : uc28 = data_row2.Item("uc28") : uc29 = data_row2.Item("uc29") : uc30 = data_row2.Item("uc30") : uc31 = data_row2.Item("uc31")
                uc32 = data_row2.Item("uc32") : uc33 = data_row2.Item("uc33") : uc34 = data_row2.Item("uc34") : uc35 = data_row2.Item("uc35") : uc36 = data_row2.Item("uc36") : uc37 = data_row2.Item("uc37")
                uc38 = data_row2.Item("uc38") : uc39 = data_row2.Item("uc39") : uc40 = data_row2.Item("uc40") : uc41 = data_row2.Item("uc41") : uc42 = data_row2.Item("uc42") : uc43 = data_row2.Item("uc43")
                uc44 = data_row2.Item("uc44") : uc45 = data_row2.Item("uc45") : uc46 = data_row2.Item("uc46") : uc47 = data_row2.Item("uc47") : uc48 = data_row2.Item("uc48") : uc49 = data_row2.Item("uc49")
                uc50 = data_row2.Item("uc50") : uc51 = data_row2.Item("uc51") : uc52 = data_row2.Item("uc52") : uc53 = data_row2.Item("uc53") : uc54 = data_row2.Item("uc54") : uc55 = data_row2.Item("uc55")
                uc56 = data_row2.Item("uc56") : uc57 = data_row2.Item("uc57") : uc58 = data_row2.Item("uc58") : uc59 = data_row2.Item("uc59") : uc60 = data_row2.Item("uc60") : uc61 = data_row2.Item("uc61")
                uc62 = data_row2.Item("uc62") : uc63 = data_row2.Item("uc63") : uc64 = data_row2.Item("uc64") : uc65 = data_row2.Item("uc65") : uc66 = data_row2.Item("uc66") : uc67 = data_row2.Item("uc67")
                uc68 = data_row2.Item("uc68") : uc69 = data_row2.Item("uc69") : uc70 = data_row2.Item("uc70") : uc71 = data_row2.Item("uc71") : uc72 = data_row2.Item("uc72") : uc73 = data_row2.Item("uc73")
                uc74 = data_row2.Item("uc74") : uc75 = data_row2.Item("uc75") : uc76 = data_row2.Item("uc76") : uc77 = data_row2.Item("uc77") : uc78 = data_row2.Item("uc78") : uc79 = data_row2.Item("uc79")
                uc80 = data_row2.Item("uc80") : uc81 = data_row2.Item("uc81") : uc82 = data_row2.Item("uc82") : uc83 = data_row2.Item("uc83") : uc84 = data_row2.Item("uc84") : uc85 = data_row2.Item("uc85")
                uc86 = data_row2.Item("uc86") : uc87 = data_row2.Item("uc87") : uc88 = data_row2.Item("uc88") : uc89 = data_row2.Item("uc89") : uc90 = data_row2.Item("uc90") : uc91 = data_row2.Item("uc91")
                uc92 = data_row2.Item("uc92") : uc93 = data_row2.Item("uc93") : uc94 = data_row2.Item("uc94") : uc95 = data_row2.Item("uc95") : uc96 = data_row2.Item("uc96") : uc97 = data_row2.Item("uc97")
                uc98 = data_row2.Item("uc98") : uc99 = data_row2.Item("uc99") : uc100 = data_row2.Item("uc100") : uc101 = data_row2.Item("uc101") : uc102 = data_row2.Item("uc102") : uc103 = data_row2.Item("uc103")
                uc104 = data_row2.Item("uc104") : uc105 = data_row2.Item("uc105") : uc106 = data_row2.Item("uc106") : uc107 = data_row2.Item("uc107") : uc108 = data_row2.Item("uc108") : uc109 = data_row2.Item("uc109")
                uc110 = data_row2.Item("uc110") : uc111 = data_row2.Item("uc111") : uc112 = data_row2.Item("uc112") : uc113 = data_row2.Item("uc113") : uc114 = data_row2.Item("uc114") : uc115 = data_row2.Item("uc115")
                uc116 = data_row2.Item("uc116") : uc117 = data_row2.Item("uc117") : uc118 = data_row2.Item("uc118") : uc119 = data_row2.Item("uc119") : uc120 = data_row2.Item("uc120") : uc121 = data_row2.Item("uc121")
                uc122 = data_row2.Item("uc122") : uc123 = data_row2.Item("uc123") : uc124 = data_row2.Item("uc124") : uc125 = data_row2.Item("uc125") : uc126 = data_row2.Item("uc126") : uc127 = data_row2.Item("uc127")
                uc128 = data_row2.Item("uc128") : uc129 = data_row2.Item("uc129") : uc130 = data_row2.Item("uc130") : uc131 = data_row2.Item("uc131") : uc132 = data_row2.Item("uc132") : uc133 = data_row2.Item("uc133")
                uc134 = data_row2.Item("uc134") : uc135 = data_row2.Item("uc135") : uc136 = data_row2.Item("uc136") : uc137 = data_row2.Item("uc137") : uc138 = data_row2.Item("uc138") : uc139 = data_row2.Item("uc139")
                uc140 = data_row2.Item("uc140") : uc141 = data_row2.Item("uc141") : uc142 = data_row2.Item("uc142") : uc143 = data_row2.Item("uc143") : uc144 = data_row2.Item("uc144") : uc145 = data_row2.Item("uc145")
                uc146 = data_row2.Item("uc146") : uc147 = data_row2.Item("uc147") : uc148 = data_row2.Item("uc148") : uc149 = data_row2.Item("uc149") : uc150 = data_row2.Item("uc150") : uc151 = data_row2.Item("uc151")
                uc152 = data_row2.Item("uc152") : uc153 = data_row2.Item("uc153") : uc154 = data_row2.Item("uc154") : uc155 = data_row2.Item("uc155") : uc156 = data_row2.Item("uc156") : uc157 = data_row2.Item("uc157")
                uc158 = data_row2.Item("uc158") : uc159 = data_row2.Item("uc159") : uc160 = data_row2.Item("uc160") : uc161 = data_row2.Item("uc161") : uc162 = data_row2.Item("uc162") : uc163 = data_row2.Item("uc163")
                uc164 = data_row2.Item("uc164") : uc165 = data_row2.Item("uc165") : uc166 = data_row2.Item("uc166") : uc167 = data_row2.Item("uc167") : uc168 = data_row2.Item("uc168") : uc169 = data_row2.Item("uc169")
                uc170 = data_row2.Item("uc170") : uc171 = data_row2.Item("uc171") : uc172 = data_row2.Item("uc172") : uc173 = data_row2.Item("uc173") : uc174 = data_row2.Item("uc174") : uc175 = data_row2.Item("uc175")
                uc176 = data_row2.Item("uc176") : uc177 = data_row2.Item("uc177") : uc178 = data_row2.Item("uc178") : uc179 = data_row2.Item("uc179") : uc180 = data_row2.Item("uc180") : uc181 = data_row2.Item("uc181")
                uc182 = data_row2.Item("uc182") : uc183 = data_row2.Item("uc183") : uc184 = data_row2.Item("uc184") : uc185 = data_row2.Item("uc185") : uc186 = data_row2.Item("uc186") : uc187 = data_row2.Item("uc187")
                uc188 = data_row2.Item("uc188") : uc189 = data_row2.Item("uc189") : uc190 = data_row2.Item("uc190") : uc191 = data_row2.Item("uc191") : uc192 = data_row2.Item("uc192") : uc193 = data_row2.Item("uc193")
                uc194 = data_row2.Item("uc194") : uc195 = data_row2.Item("uc195") : uc196 = data_row2.Item("uc196") : uc197 = data_row2.Item("uc197") : uc198 = data_row2.Item("uc198") : uc199 = data_row2.Item("uc199")
                uc200 = data_row2.Item("uc200") : uc201 = data_row2.Item("uc201") : uc202 = data_row2.Item("uc202") : uc203 = data_row2.Item("uc203") : uc204 = data_row2.Item("uc204") : uc205 = data_row2.Item("uc205")
                uc206 = data_row2.Item("uc206") : uc207 = data_row2.Item("uc207") : uc208 = data_row2.Item("uc208") : uc209 = data_row2.Item("uc209") : uc210 = data_row2.Item("uc210") : uc211 = data_row2.Item("uc211")
                uc212 = data_row2.Item("uc212") : uc213 = data_row2.Item("uc213") : uc214 = data_row2.Item("uc214") : uc215 = data_row2.Item("uc215") : uc216 = data_row2.Item("uc216") : uc217 = data_row2.Item("uc217")
                uc218 = data_row2.Item("uc218") : uc219 = data_row2.Item("uc219") : uc220 = data_row2.Item("uc220") : uc221 = data_row2.Item("uc221") : uc222 = data_row2.Item("uc222") : uc223 = data_row2.Item("uc223")
                uc224 = data_row2.Item("uc224") : uc225 = data_row2.Item("uc225") : uc226 = data_row2.Item("uc226") : uc227 = data_row2.Item("uc227") : uc228 = data_row2.Item("uc228") : uc229 = data_row2.Item("uc229")
                uc230 = data_row2.Item("uc230") : uc231 = data_row2.Item("uc231") : uc232 = data_row2.Item("uc232") : uc233 = data_row2.Item("uc233") : uc234 = data_row2.Item("uc234") : uc235 = data_row2.Item("uc235")
                uc236 = data_row2.Item("uc236") : uc237 = data_row2.Item("uc237") : uc238 = data_row2.Item("uc238") : uc239 = data_row2.Item("uc239") : uc240 = data_row2.Item("uc240") : uc241 = data_row2.Item("uc241")
                uc242 = data_row2.Item("uc242") : uc243 = data_row2.Item("uc243") : uc244 = data_row2.Item("uc244") : uc245 = data_row2.Item("uc245") : uc246 = data_row2.Item("uc246") : uc247 = data_row2.Item("uc247")
                uc248 = data_row2.Item("uc248") : uc249 = data_row2.Item("uc249") : uc250 = data_row2.Item("uc250") : uc251 = data_row2.Item("uc251") : uc252 = data_row2.Item("uc252") : uc253 = data_row2.Item("uc253")
                uc254 = data_row2.Item("uc254") : uc255 = data_row2.Item("uc255") : uc256 = data_row2.Item("uc256") : uc257 = data_row2.Item("uc257") : uc258 = data_row2.Item("uc258") : uc259 = data_row2.Item("uc259")
                uc260 = data_row2.Item("uc260") : uc261 = data_row2.Item("uc261") : uc262 = data_row2.Item("uc262") : uc263 = data_row2.Item("uc263") : uc264 = data_row2.Item("uc264") : uc265 = data_row2.Item("uc265")
                uc266 = data_row2.Item("uc266") : uc267 = data_row2.Item("uc267") : uc268 = data_row2.Item("uc268") : uc269 = data_row2.Item("uc269") : uc270 = data_row2.Item("uc270") : uc271 = data_row2.Item("uc271")
                uc272 = data_row2.Item("uc272") : uc273 = data_row2.Item("uc273") : uc274 = data_row2.Item("uc274") : uc275 = data_row2.Item("uc275") : uc276 = data_row2.Item("uc276") : uc277 = data_row2.Item("uc277")
                uc278 = data_row2.Item("uc278") : uc279 = data_row2.Item("uc279") : uc280 = data_row2.Item("uc280") : uc281 = data_row2.Item("uc281") : uc282 = data_row2.Item("uc282") : uc283 = data_row2.Item("uc283")
                uc284 = data_row2.Item("uc284") : uc285 = data_row2.Item("uc285") : uc286 = data_row2.Item("uc286") : uc287 = data_row2.Item("uc287") : uc288 = data_row2.Item("uc288") : uc289 = data_row2.Item("uc289")
                uc290 = data_row2.Item("uc290") : uc291 = data_row2.Item("uc291") : uc292 = data_row2.Item("uc292") : uc293 = data_row2.Item("uc293") : uc294 = data_row2.Item("uc294") : uc295 = data_row2.Item("uc295")
                uc296 = data_row2.Item("uc296") : uc297 = data_row2.Item("uc297") : uc298 = data_row2.Item("uc298") : uc299 = data_row2.Item("uc299") : uc300 = data_row2.Item("uc300")
            Catch ex As Exception
            End Try

            ' The database name comes from ComboBox4's trimmed text and the company name from
            ' GroupBox16's caption, not from the user row.
            data_base_name = ComboBox4.Text.Trim
            comp_name = GroupBox16.Text
            ' Form72's Lod_vale1 is called through the default instance with the name just read
            ' from the matched row, after the rights are in place.
            Form72.Lod_vale1(user_name)

            ' "hh.mm" gives 12-hour time with two digits on each side, and "tt" gives the current
            ' culture's designator. The Arabic designators "م" and "ص" become PM and AM; any other
            ' is appended as it is. Example: 3:05 in the afternoon under an Arabic culture gives
            ' "03.05PM".
            Dim u1 As String = Format(Now, "hh.mm")
            Dim u2 As String = Format(Now, "tt")
            If u2 = "م" Then
                itime = u1 & "PM"
            ElseIf u2 = "ص" Then
                itime = u1 & "AM"
            Else
                itime = u1 & u2
            End If
            date1 = Format(Now(), "yyyy/MM/dd")
            ' For the two tarkhname values tested here, update_record501 records the opening
            ' without Master_acc_code; any other value goes through update_record5 with it. Both
            ' receive comp_name, date1, itime, disk_f, tarkhname and data_base_name.
            If tarkhname = "Master" Or tarkhname = "سامر يوسف" Then
                update_record501("data_base", comp_name, date1, itime, disk_f, tarkhname, data_base_name)
            Else
                update_record5("data_base", comp_name, date1, itime, Master_acc_code, disk_f, tarkhname, data_base_name)
            End If

            ' Four entries are always enabled; each other menu is enabled unless its flag is "2".
            ' This code only enables: an entry already enabled keeps that state whatever its flag
            ' holds.
            ButtonItem81.Enabled = True : ButtonItem106.Enabled = True : ButtonItem4.Enabled = True : ButtonItem117.Enabled = True
            If uc59 <> "2" Then ButtonItem02.Enabled = True
            If uc103 <> "2" Then ButtonItem03.Enabled = True
            If uc102 <> "2" Then ButtonItem04.Enabled = True
            If uc104 <> "2" Then ButtonItem34.Enabled = True
            If uc134 <> "2" Then ButtonItem06.Enabled = True
            If uc113 <> "2" Then ButtonItem07.Enabled = True
            If uc148 <> "2" Then ButtonItem104.Enabled = True
            If uc149 <> "2" Then ButtonItem105.Enabled = True
            If uc150 <> "2" Then ButtonItem107.Enabled = True
            If uc151 <> "2" Then ButtonItem103.Enabled = True
            If uc152 <> "2" Then ButtonItem12.Enabled = True
            If uc153 <> "2" Then ButtonItem13.Enabled = True
            ' chek_ver runs after the enabling, so whatever it changes in the menus is not
            ' overwritten by the lines above.
            chek_ver()

            ' nfez, start, Status_Drarador1 and gvisible are set only once every step above has
            ' passed; a failure earlier goes to the Catch and leaves them as they were.
            nfez = 2
            start = 1
            Status_Drarador1 = "open"
            gvisible = "0"
            ' The log-in panels are hidden and the password box is emptied, so the typed password
            ' does not stay on the form after entry.
            GroupBox1.Visible = False
            GroupBox4.Visible = False
            TextBox2.Text = ""
            ' ToolStripButton5_Click runs with this handler's own sender and arguments. date3 then
            ' takes MonthCalendar1's selection end in yyyy/MM/dd form, and chik_countra runs last.
            ToolStripButton5_Click(sender, e)
            date3 = Format(MonthCalendar1.SelectionEnd, "yyyy/MM/dd")
            chik_countra()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1252")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the company database named in GroupPanel1 (ButtonX2): the database on server_name, its
    ''' guides, invoice, voucher and settings tables and every other table its screens read and write
    ''' that the upgrade steps do not make (each by the routine whose columns its writers fill), the
    ''' first user (TextBox14, TextBox13) with every right and its settings rows in basics and basics1
    ''' (the fiscal year start of DateTimePicker2 and the company name of TextBox8 in basics), then the
    ''' upgrade steps tahdith67 to tahdith206 in their numbered order (their tables, the user's basics2
    ''' row, columns and settings defaults), and its row
    ''' in dsorce's data_base under the account code of TextBox20, then lists it.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        ' The file name, company name, user name and password must all be non-blank after
        ' trimming; a blank one stops here, before the server is touched.
        Dim new_db As String = TextBox3.Text.Trim
        If new_db = "" Or TextBox8.Text.Trim = "" Or TextBox14.Text.Trim = "" Or TextBox13.Text.Trim = "" Then
            MsgBox("الرجاء ادخال اسم الملف واسم الشركة واسم المستخدم وكلمة السر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Focus()
            Exit Sub
        End If
        Try
            ' The name is looked up in the list's data_base through CSDD first, so a name already
            ' listed stops before anything is created. Example: if "shop1" is listed, the message
            ' shows and TextBox3 takes the focus.
            strSQL4 = "select * from data_base where dname = @dname"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSDD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@dname", new_db)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            If data_set4.Tables(0).Rows.Count > 0 Then
                MsgBox("اسم الملف موجود مسبقاً الرجاء اختيار اسم آخر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox3.Focus()
                Exit Sub
            End If
            ' The wait cursor stays for the whole run. Both the success path and the Catch set it
            ' back to the default.
            Me.Cursor = Cursors.WaitCursor
            ButtonX2.Enabled = False

            ' The database itself is created through CSMD, a different connection string from
            ' CSUD, which cannot point at the new database until it exists.
            CreateDatabase(CSMD, new_db, False)
            ' CSUD is shared, so this line points every creator below, and everything the program
            ' does afterwards, at the new database on server_name with Windows authentication.
            ' Example: server_name "SRV" and new_db "shop1" give Initial Catalog shop1 on SRV.
            CSUD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog= " & new_db & ";;connect timeout = 60"
            ' The tables are created before any row is written, because user_gaid, basics and
            ' basics1 must exist for insert_record_ug, insert_record3 and insert_record6 below.
            insert_table5("treetable")
            insert_table6("treetable1")
            insert_table58("treetable2")
            insert_table4("stores1")
            insert_table7("unites")
            insert_table53("currency")
            ' fix_currency runs right after the currency table is created and before any other
            ' table exists.
            fix_currency()
            insert_table29("employee")
            insert_table32("diary")
            insert_table_taz("drarador001")
            ' One creator serves several tables of the same layout: insert_table170 makes bill,
            ' bill4 and billt, insert_table171 makes bill2 and bill3, and insert_table makes bond2
            ' to bond6 and drarador005.
            insert_table170("bill")
            insert_table171("bill2")
            insert_table171("bill3")
            insert_table170("bill4")
            insert_table228t("billt1")
            insert_table_1("bond1")
            insert_table("bond2")
            insert_table("bond3")
            insert_table18("basics")
            insert_table70("basics1")
            insert_table34("user_gaid")
            insert_table64("mklfa")
            insert_table_d011("strmov")
            insert_table227("bill9")
            insert_table_p("caltevik")
            insert_table170("billt")
            insert_table2("bill5")
            insert_table223("bill8")
            insert_table228("bill12")
            insert_table227("billx9")
            insert_table59("billx")
            Module3.insert_billx2("billx2")
            insert_table224("billshow")
            insert_table("bond4")
            insert_table("bond5")
            insert_table("bond6")
            insert_table("drarador005")
            insert_table41("daily")
            insert_table3("profit")
            insert_table26("bchek")
            insert_table28("addres")
            insert_table163("history")
            insert_table60("smat")
            insert_table61("sbon")
            insert_table161("ranom")
            insert_table62("spromat")
            insert_table623("tot_sho")
            insert_table226("bshow1")
            insert_table0226("bshow2")
            insert_table226("bshow3")
            insert_table226("bshow4")
            insert_table_rep("rep1")
            insert_photo("hamzaph")
            insert_photop("hamzaphp")
            insert_photo_r("lib_ph")
            insert_photo_r("drarador_ph")
            insert_table_car("cc1")
            insert_tablecomcar("cc2")
            insert_table_phcar("pc1")
            insert_table_phcar("phta")
            insert_table_aka("qq1")
            insert_tablecomaka("qq2")
            insert_table_phaka("pq1")
            insert_table230("drarador003")
            insert_table231_2("drarador004")
            insert_table235("drarador006")
            ' drarador014 gets 800 columns of width 200 through insert_table_taa; libraa12 later
            ' gets 10 columns of width 1200 the same way.
            insert_table_taa("drarador014", 800, 200)
            insert_table234("drarador015")
            insert_table231_6("drarador016")
            insert_table232("drarador018")
            insert_table6("drarador019")
            insert_table400_s("drarador025")
            insert_table02886("drarador028")
            insert_table026("drarador029")
            insert_table02886("drarador43")
            insert_table231("libraa03")
            insert_table231_3("libraa06")
            insert_table231_3("libraa07")
            insert_table231_3("libraa08")
            ' Six libraa tables share insert_table231_4's layout, as libraa17 below does.
            For Each t As String In {"libraa11", "libraa13", "libraa14", "libraa15", "libraa16", "libraa19"}
                insert_table231_4(t)
            Next
            insert_table_taa("libraa12", 10, 1200)
            insert_table231_4("libraa17")
            insert_table02886("libraa18")
            insert_table_w1("libraw01")
            insert_table_w1("libraw03")
            insert_table_w1("libraw02")
            ' Form69's insert_table67 is reached through that form's default instance and creates
            ' hamzatt while CSUD already points at the new database.
            Form69.insert_table67("hamzatt")
            Module3.insert_table_tag("drarador012")
            insert_table_tt("drarador013")
            ' insert_record_ug builds its insert from user_gaid's columns, so it must come after
            ' insert_table34 has created that table.
            insert_record_ug(TextBox14.Text.Trim, TextBox13.Text.Trim)
            ' basics gets one row by position. It starts with mony and box, the fiscal year start
            ' from DateTimePicker2, the company name of TextBox8 and the user name of TextBox14.
            ' The shared settings variables follow, with whatever values they hold at this moment,
            ' and bas1 to bas290 come last.
            insert_record3("basics", mony, box, Format(DateTimePicker2.Value, "yyyy/MM/dd"), TextBox8.Text.Trim, TextBox14.Text.Trim, pss1, use_kind, selp, reselp, dpayp, drepayp, selw, reselw, dpayw, repayw, selbox, reselbox, paybox, repaybox, sbar, bbar, rsbar, rbbar, smony, pmony, rsmony, rpmony, bbname, bnshow, bbshow, bbashow, bdnshow, bpshow, bushow, bdshow, bsshow, sbname, snshow, sbshow, sbashow, sdnshow, spshow, sushow, sdshow, ssshow, rbbname, rbnshow, rbbshow, rbbashow, rbdnshow, rbpshow, rbushow, rbdshow, rbsshow, rsbname, rsnshow, rsbshow, rsbashow, rsdnshow, rspshow, rsushow, rsdshow, rssshow, fibname, finshow, fibshow, fibashow, fidnshow, fipshow, fiushow, fidshow, fisshow, bunshow, sunshow, rbunshow, rsunshow, fiunshow, daily_show, track_way, d_payment, fnumshow, snumshow, bnumber_show, rsnumshow, rbnumshow, tb_acou, f_count, sdis, bdis, rsdis, rbdis, m_enable, m_sel, m_buy, m_resel, m_rebuy, m_fdis_b, m_fdis_r, m_sdis_s, m_sdis_r, m_tran_s, m_tran_b, m_tran_rs, m_tran_rb, m_fm, agent_s, b_not, s_not, rb_not, rs_not, f_not, round_data, bond_box, bond_nam, bond_num, bond_note, get_box, get_nam, get_num, get_exbal, get_nobal, get_note, pay_box, pay_nam, pay_num, pay_exbal, pay_nobal, pay_note, bal_box, bal_nam, bal_num, bal_exbal, bal_nobal, bal_note, dai_box, dai_nam, dai_num, dai_exbal, dai_nobal, dai_note, bnscub, snscub, rbnscub, rsnscub, fnscub, use_valid, ver_pp, skb, df, aml, bas1, bas2, bas3, bas4, bas5, bas6, bas7, bas8, bas9, bas10, bas11, bas12, bas13, bas14, bas15, bas16, bas17, bas18, bas19, bas20, bas21, bas22, bas23, bas24, bas25, bas26, bas27, bas28, bas29, bas30, bas31, bas32, bas33, bas34, bas35, bas36, bas37, bas38, bas39, bas40, bas41, bas42, bas43, bas44, bas45, bas46, bas47, bas48, bas49, bas50, bas51, bas52, bas53, bas54, bas55, bas56, bas57, bas58, bas59, bas60, bas61, bas62, bas63, bas64, bas65, bas66, bas67, bas68, bas69, bas70, bas71, bas72, bas73, bas74, bas75, bas76, bas77, bas78, bas79, bas80, bas81, bas82, bas83, bas84, bas85, bas86, bas87, bas88, bas89, bas90, bas91, bas92, bas93, bas94, bas95, bas96, bas97, bas98, bas99, bas100, bas101, bas102, bas103, bas104, bas105, bas106, bas107, bas108, bas109, bas110, bas111, bas112, bas113, bas114, bas115, bas116, bas117, bas118, bas119, bas120, bas121, bas122, bas123, bas124, bas125, bas126, bas127, bas128, bas129, bas130, bas131, bas132, bas133, bas134, bas135, bas136, bas137, bas138, bas139, bas140, bas141, bas142, bas143, bas144, bas145, bas146, bas147, bas148, bas149, bas150, bas151, bas152, bas153, bas154, bas155, bas156, bas157, bas158, bas159, bas160, bas161, bas162, bas163, bas164, bas165, bas166, bas167, bas168, bas169, bas170, bas171, bas172, bas173, bas174, bas175, bas176, bas177, bas178, bas179, bas180, bas181, bas182, bas183, bas184, bas185, bas186, bas187, bas188, bas189, bas190, bas191, bas192, bas193, bas194, bas195, bas196, bas197, bas198, bas199, bas200, bas201, bas202, bas203, bas204, bas205, bas206, bas207, bas208, bas209, bas210, bas211, bas212, bas213, bas214, bas215, bas216, bas217, bas218, bas219, bas220, bas221, bas222, bas223, bas224, bas225, bas226, bas227, bas228, bas229, bas230, bas231, bas232, bas233, bas234, bas235, bas236, bas237, bas238, bas239, bas240, bas241, bas242, bas243, bas244, bas245, bas246, bas247, bas248, bas249, bas250, bas251, bas252, bas253, bas254, bas255, bas256, bas257, bas258, bas259, bas260, bas261, bas262, bas263, bas264, bas265, bas266, bas267, bas268, bas269, bas270, bas271, bas272, bas273, bas274, bas275, bas276, bas277, bas278, bas279, bas280, bas281, bas282, bas283, bas284, bas285, bas286, bas287, bas288, bas289, bas290)
            ' basics1's row is keyed by the same user name and takes bas291 to bas675 in order;
            ' its column order must match this list.
            insert_record6("basics1", TextBox14.Text.Trim, bas291, bas292, bas293, bas294, bas295, bas296, bas297, bas298, bas299, bas300, bas301, bas302, bas303, bas304, bas305, bas306, bas307, bas308, bas309, bas310, bas311, bas312, bas313, bas314, bas315, bas316, bas317, bas318, bas319, bas320, bas321, bas322, bas323, bas324, bas325, bas326, bas327, bas328, bas329, bas330, bas331, bas332, bas333, bas334, bas335, bas336, bas337, bas338, bas339, bas340, bas341, bas342, bas343, bas344, bas345, bas346, bas347, bas348, bas349, bas350, bas351, bas352, bas353, bas354, bas355, bas356, bas357, bas358, bas359, bas360, bas361, bas362, bas363, bas364, bas365, bas366, bas367, bas368, bas369, bas370, bas371, bas372, bas373, bas374, bas375, bas376, bas377, bas378, bas379, bas380, bas381, bas382, bas383, bas384, bas385, bas386, bas387, bas388, bas389, bas390, bas391, bas392, bas393, bas394, bas395, bas396, bas397, bas398, bas399, bas400, bas401, bas402, bas403, bas404, bas405, bas406, bas407, bas408, bas409, bas410, bas411, bas412, bas413, bas414, bas415, bas416, bas417, bas418, bas419, bas420, bas421, bas422, bas423, bas424, bas425, bas426, bas427, bas428, bas429, bas430, bas431, bas432, bas433, bas434, bas435, bas436, bas437, bas438, bas439, bas440, bas441, bas442, bas443, bas444, bas445, bas446, bas447, bas448, bas449, bas450, bas451, bas452, bas453, bas454, bas455, bas456, bas457, bas458, bas459, bas460, bas461, bas462, bas463, bas464, bas465, bas466, bas467, bas468, bas469, bas470, bas471, bas472, bas473, bas474, bas475, bas476, bas477, bas478, bas479, bas480, bas481, bas482, bas483, bas484, bas485, bas486, bas487, bas488, bas489, bas490, bas491, bas492, bas493, bas494, bas495, bas496, bas497, bas498, bas499, bas500, bas501, bas502, bas503, bas504, bas505, bas506, bas507, bas508, bas509, bas510, bas511, bas512, bas513, bas514, bas515, bas516, bas517, bas518, bas519, bas520, bas521, bas522, bas523, bas524, bas525, bas526, bas527, bas528, bas529, bas530, bas531, bas532, bas533, bas534, bas535, bas536, bas537, bas538, bas539, bas540, bas541, bas542, bas543, bas544, bas545, bas546, bas547, bas548, bas549, bas550, bas551, bas552, bas553, bas554, bas555, bas556, bas557, bas558, bas559, bas560, bas561, bas562, bas563, bas564, bas565, bas566, bas567, bas568, bas569, bas570, bas571, bas572, bas573, bas574, bas575, bas576, bas577, bas578, bas579, bas580, bas581, bas582, bas583, bas584, bas585, bas586, bas587, bas588, bas589, bas590, bas591, bas592, bas593, bas594, bas595, bas596, bas597, bas598, bas599, bas600, bas601, bas602, bas603, bas604, bas605, bas606, bas607, bas608, bas609, bas610, bas611, bas612, bas613, bas614, bas615, bas616, bas617, bas618, bas619, bas620, bas621, bas622, bas623, bas624, bas625, bas626, bas627, bas628, bas629, bas630, bas631, bas632, bas633, bas634, bas635, bas636, bas637, bas638, bas639, bas640, bas641, bas642, bas643, bas644, bas645, bas646, bas647, bas648, bas649, bas650, bas651, bas652, bas653, bas654, bas655, bas656, bas657, bas658, bas659, bas660, bas661, bas662, bas663, bas664, bas665, bas666, bas667, bas668, bas669, bas670, bas671, bas672, bas673, bas674, bas675)
            ' The program's upgrade steps, in their numbered order, now that the tables and the first user's
            ' rows exist: the columns, tables and settings defaults that a company gets from them.
            tahdith_new = True
            ' The steps run strictly in this sequence while tahdith_new is True. After tahdith92,
            ' only tahdith98 and apd_bc run before tahdith135.
            tahdith67() : tahdith68() : tahdith69() : tahdith70() : tahdith71() : tahdith72() : tahdith73() : tahdith74() : tahdith75() : tahdith76() : tahdith77() : tahdith78() : tahdith79() : tahdith80() : tahdith81() : tahdith82() : tahdith83() : tahdith84() : tahdith85() : tahdith86() : tahdith87() : tahdith88() : tahdith89() : tahdith90() : tahdith91() : tahdith92()
            tahdith98()
            apd_bc()
            tahdith135() : tahdith136() : tahdith137() : tahdith138() : tahdith139() : tahdith140() : tahdith141() : tahdith142() : tahdith143() : tahdith144() : tahdith145() : tahdith146() : tahdith147() : tahdith148() : tahdith149() : tahdith150()
            tahdith151() : tahdith152() : tahdith153() : tahdith154() : tahdith155() : tahdith156() : tahdith157() : tahdith158() : tahdith159() : tahdith160() : tahdith161() : tahdith162()
            tahdith163() : tahdith164() : tahdith165() : tahdith166() : tahdith167() : tahdith168() : tahdith169() : tahdith170() : tahdith171() : tahdith172()
            tahdith173() : tahdith174() : tahdith175() : tahdith176() : tahdith177() : tahdith178() : tahdith179() : tahdith180() : tahdith181()
            tahdith182() : tahdith183() : tahdith184() : tahdith185() : tahdith186() : tahdith187() : tahdith188() : tahdith189() : tahdith190() : tahdith191() : tahdith192() : tahdith193() : tahdith194() : tahdith195() : tahdith196() : tahdith197() : tahdith198()
            tahdith199() : tahdith200() : tahdith201() : tahdith202() : tahdith203() : tahdith204() : tahdith205() : tahdith206()
            ' tahdith163 sets every user's uc171 to "1"; the first user takes insert_record_ug's "5" again, which the log-in
            ' list (ComboBox10) reads and Form212 passes on to the users it adds.
            update_record15("user_gaid", "uc171", "5")
            ' The settings no step gives, as Form72's save leaves them untouched: CheckBox48 off (bas16,
            ' no order numbers) and RadioButton115 "بدون" (bas548).
            update_record15("basics", "bas16", "0")
            update_record15("basics1", "bas548", "1")
            ' The payment kind a new sales invoice and order start on (selw, Form72's ComboBox15): cash, as the steps
            ' give the point of sale's (bas188).
            update_record15("basics", "selw", "نقدي")
            ' The purchase invoice's and the purchase return's (payw, repayw: Form72's ComboBox5 and ComboBox8, which Form115 and
            ' Form241 start on) likewise; the sales return (Form176) starts on bas406, which apd_bc gives "نقدي".
            update_record15("basics", "payw", "نقدي") : update_record15("basics", "repayw", "نقدي")
            ' And those the quote, the order (Form167, Form143) and the purchase invoice and return (Form115, Form241) read, as Form72's save writes them from
            ' its untouched boxes: unchecked boxes "0" (CheckBox101's bas1, CheckBox9's bas10 and CheckBox8's bas138, which the transfer (Form66) reads, too), empty width boxes their
            ' "10"/"0"/"" fallback, the headings of TextBox135/134/131 and the fallbacks of TextBox46/47,
            ' RadioButton17 (bas13 "1"), RadioButton57 (bas336 "1"), RadioButton59 and RadioButton62
            ' (bas338, bas348 "0"). Also the print options of Form115 and Form241 (CheckBox136's bas134, CheckBox115's bas66),
            ' the quote's messages (CheckBox174's bas334), Form217's expiry (CheckBox243's bas614), the default price
            ' (ComboBox18's bas3 "0", as smony and pmony) and Form80's column widths (TextBox240 ... TextBox228's fallbacks).
            For Each s In "bas1 bas3 bas10 bas14 bas17 bas66 bas134 bas138 bas18 bas19 bas20 bas51 bas52 bas257 bas259 bas260 bas261 bas264 bas265 bas270 bas271 bas272 bas273 bas280 bas281 bas282 bas283 bas284 bas285 bas286 bas287 bas288 bas289 bas290".Split(" "c) : update_record15("basics", s, "0") : Next
            ' Column widths that fall back to "10" when the box is empty.
            For Each s In "bas43 bas50 bas56 bas57 bas267 bas268 bas269 bas276 bas278".Split(" "c) : update_record15("basics", s, "10") : Next
            ' Settings whose fallback is the empty string.
            For Each s In "bas53 bas54 bas55 bas58 bas274 bas275 bas277 bas279".Split(" "c) : update_record15("basics", s, "") : Next
            update_record15("basics", "bas13", "1") : update_record15("basics", "bas59", "البيان") : update_record15("basics", "bas60", "القياس")
            update_record15("basics", "bas262", "البيـان") : update_record15("basics", "bas263", "القياس") : update_record15("basics", "bas266", "اللون")
            ' The same pattern for basics1, where bas334 and bas614 are added to the "0" list with
            ' the column settings.
            For Each s In "bas337 bas338 bas339 bas340 bas341 bas342 bas343 bas344 bas345 bas346 bas347 bas348 bas356 bas357 bas358 bas359 bas360 bas361 bas362 bas363 bas364 bas365 bas366 bas367 bas368 bas369 bas370 bas371 bas372 bas373 bas374 bas334 bas614".Split(" "c) : update_record15("basics1", s, "0") : Next
            For Each s In "bas349 bas350 bas351 bas352 bas353 bas354".Split(" "c) : update_record15("basics1", s, "") : Next
            update_record15("basics1", "bas336", "1")
            ' Each entry is "column:value" and is split on the colon. Example: "bas685:150" sets
            ' bas685 of basics2 to "150".
            For Each s In "bas685:150 bas688:250 bas691:200 bas694:200 bas696:70 bas698:80 bas701:150 bas703:100 bas705:100 bas707:100".Split(" "c) : update_record15("basics2", s.Split(":"c)(0), s.Split(":"c)(1)) : Next
            ' tahdith_new goes back to False after the last default; the Catch below does the
            ' same, so a failed creation does not leave it True.
            tahdith_new = False

            ' Only the text before the first "@" of TextBox20 is kept, and the whole text when
            ' there is no "@". Example: "A12@x" gives "A12"; a blank box falls back to acc_code.
            Dim acc_new As String = TextBox20.Text.Trim.Split("@"c)(0)
            If acc_new = "" Then acc_new = acc_code
            date1 = Format(Now(), "yyyy/MM/dd")
            ' Positional row in the list: dname, usname, comp, an empty pass, ldate, empty itime
            ' and otime, five empty fields, then Master_acc_code, disk_f, tarkhname, pro_ver1 and
            ' the account code in dba06 to dba10. It is written last, after every step.
            insert_record("data_base", new_db, TextBox14.Text.Trim, TextBox8.Text.Trim, "", date1, "", "", "", "", "", "", "", Master_acc_code, disk_f, tarkhname, pro_ver1, acc_new)

            ' The panel is hidden and sent back before ButtonItem0101_Click runs, so the refreshed
            ' list is what shows when the success message appears.
            Me.Cursor = Cursors.Default
            gvisible = "0"
            GroupPanel1.Visible = False
            GroupPanel1.SendToBack()
            ButtonItem0101_Click(sender, e)
            MsgBox("تم انشاء الملف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' insert_table_taa, insert_record_ug and insert_record catch their own errors and only
            ' show a message, so those failures do not reach this Catch and the creation goes on
            ' past them.
            tahdith_new = False
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1963")
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name in the taa layout for the tables that the code fills by position and that no
    ''' creating routine of that width makes: serial, taa01 int and taa02 to the last of count columns
    ''' varchar(size). drarador014 takes the 800 values of insert_record800 (taa01 int and the rest
    ''' varchar(200), as tahdith77 and tahdith98 leave them); libraa12 the 10 of Form179's insert_record001.
    ''' </summary>
    Sub insert_table_taa(ByVal table_name As String, ByVal count As Integer, ByVal size As Integer)
        ' oCmd is the shared command field. Its new connection is also used by oCmd88, so the
        ' Finally below closes the connection the create ran on.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' serial is the identity key and taa01 is always int. Each later column is named with
            ' i.ToString("00"): count 10 and size 1200 give taa02 to taa10 as varchar(1200), and
            ' count 800 goes on from taa99 to taa100 to taa800. A count of 1 leaves only taa01.
            Dim cols As String = "serial int not null Identity (1,1) primary key, taa01 int"
            For i As Integer = 2 To count
                cols &= ",taa" & i.ToString("00") & " varchar (" & size & ")"
            Next
            oCmd88.CommandText = "create table " + table_name + "(" + cols + ")"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            ' A failure is shown with code A1966 and the caller goes on, so the table may not
            ' exist afterwards.
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A1966")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the first user of a new company to user_gaid: every right column takes "1", except the
    ''' limits (own documents only, default branch only, default factory only) that take "0" and the
    ''' default branch and factory names (uc47, uc49) and the store and branch names (uc135, uc172) that
    ''' stay empty, as Form212 writes them for empty boxes. uc190 "1"
    ''' (active) and uc171 "5" put the user in the log-in list of ComboBox10.
    ''' </summary>
    Sub insert_record_ug(ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            ' Only the column list of user_gaid is used; the rows fetched, if any, are never read.
            data_adapter = New SqlDataAdapter("select * from user_gaid where serial = 0", CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim names As New List(Of String)
            Dim vals As New List(Of String)
            For Each col As DataColumn In data_set.Tables(0).Columns
                ' Every column starts at "1", full right, and the cases below override it; a
                ' column added to user_gaid later gets "1" without any change here.
                Dim v As String = "1"
                ' Names are compared in lower case, so the case used in the table does not matter.
                Select Case col.ColumnName.ToLower
                    Case "serial"
                        ' serial is left out, so the insert names no value for it.
                        Continue For
                    Case "uname"
                        v = t1
                    Case "upass"
                        v = t2
                    Case "udate"
                        ' udate takes today's date in yyyy/MM/dd form.
                        v = Format(Now(), "yyyy/MM/dd")
                    Case "ucda", "uc36", "uc38"
                        v = "0"
                    Case "uc47", "uc49", "ucdp", "uc135", "uc172"
                        v = ""
                    Case "uc171"
                        v = "5"
                End Select
                ' Names and values stay in the table's column order, and parameter @ti goes with
                ' the i-th name. Example: columns serial, uname and upass give "insert into
                ' user_gaid (uname,upass) values (@t0,@t1)".
                names.Add(col.ColumnName)
                vals.Add(v)
            Next
            oCmd.Connection.Open()
            Dim cm As New SqlCommand("", oCmd.Connection)
            Dim pars As New List(Of String)
            For i As Integer = 0 To names.Count - 1
                pars.Add("@t" & i)
                cm.Parameters.AddWithValue("@t" & i, vals(i))
            Next
            cm.CommandText = "insert into user_gaid (" & String.Join(",", names) & ") values (" & String.Join(",", pars) & ")"
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' An error is shown with code A1964 and the caller continues without the first user.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1964")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of dsorce's data_base by position: dname, usname, comp, pass, ldate, itime,
    ''' otime and dba01 to dba10.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String)
        oCmd = New SqlCommand
        ' Uses CSDD, not CSUD, so the row lands in the list database even while CSUD points at a
        ' company.
        oCmd.Connection = New SqlConnection(CSDD)
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The insert names no columns, so the seventeen values must match data_base's column
            ' count and order exactly.
            cm.CommandText = ("insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17)")
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17}
            For i As Integer = 0 To vals.Length - 1
                ' A Nothing argument becomes "", so every parameter carries a value when the
                ' command is sent.
                cm.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
            Next
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure is shown with code A2253 and the caller goes on as if the row were
            ' written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2253")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Tells what a file name holds: "R" when it has a character that is neither a letter nor a digit,
    ''' "A" when it has an Arabic letter, otherwise "E" (English letters and digits only).
    ''' </summary>
    Function txtxt(ByVal t1 As String) As String
        ' The "R" test runs over the whole name first, so it wins even when Arabic letters are
        ' present. Char.IsLetterOrDigit rejects spaces, underscores and hyphens: "my_db" gives
        ' "R".
        For Each ch As Char In t1
            If Not Char.IsLetterOrDigit(ch) Then Return "R"
        Next
        For Each ch As Char In t1
            ' U+0600 to U+06FF is the Arabic block: "شركة1" gives "A". Letters of any other
            ' script, like Latin ones, fall through to "E", as does an empty name.
            If AscW(ch) >= &H600 And AscW(ch) <= &H6FF Then Return "A"
        Next
        Return "E"
    End Function
End Class
