<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form200
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ClockStyleData1 As DevComponents.DotNetBar.Controls.ClockStyleData = New DevComponents.DotNetBar.Controls.ClockStyleData()
        Dim ColorData1 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ColorData2 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ColorData3 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ClockHandStyleData1 As DevComponents.DotNetBar.Controls.ClockHandStyleData = New DevComponents.DotNetBar.Controls.ClockHandStyleData()
        Dim ColorData4 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ColorData5 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ClockHandStyleData2 As DevComponents.DotNetBar.Controls.ClockHandStyleData = New DevComponents.DotNetBar.Controls.ClockHandStyleData()
        Dim ColorData6 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ClockHandStyleData3 As DevComponents.DotNetBar.Controls.ClockHandStyleData = New DevComponents.DotNetBar.Controls.ClockHandStyleData()
        Dim ColorData7 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim ColorData8 As DevComponents.DotNetBar.Controls.ColorData = New DevComponents.DotNetBar.Controls.ColorData()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form200))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.AnalogClockControl1 = New DevComponents.DotNetBar.Controls.AnalogClockControl()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.MetroTilePanel1 = New DevComponents.DotNetBar.Metro.MetroTilePanel()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem1 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem2 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem3 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem4 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem5 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem6 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem7 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem8 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem11 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem12 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem13 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem14 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem15 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem16 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem17 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem18 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem19 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem20 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem21 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem22 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem23 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem24 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem25 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem26 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem31 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem32 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem33 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem34 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem35 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem36 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem37 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem38 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem39 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem40 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem41 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem42 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem43 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem44 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem45 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem46 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer12 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem47 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem48 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem49 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem50 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer13 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem51 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem52 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem53 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem54 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer14 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem55 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem56 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem57 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem58 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer15 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem59 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem60 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem61 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem62 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer16 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem63 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem64 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem65 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem66 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTilePanel2 = New DevComponents.DotNetBar.Metro.MetroTilePanel()
        Me.MetroTileItem9 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem10 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.MetroTileItem27 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem28 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem29 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.MetroTileItem30 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MetroTileItem67 = New DevComponents.DotNetBar.Metro.MetroTileItem()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSlateGray
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 724)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'AnalogClockControl1
        '
        Me.AnalogClockControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnalogClockControl1.BackColor = System.Drawing.Color.Transparent
        Me.AnalogClockControl1.ClockStyle = DevComponents.DotNetBar.Controls.eClockStyles.Custom
        ColorData1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
        ColorData1.BorderWidth = 0.01!
        ColorData1.BrushSBSScale = 1.0!
        ColorData1.BrushType = DevComponents.DotNetBar.Controls.eBrushTypes.Linear
        ColorData1.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ColorData1.Color2 = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(152, Byte), Integer))
        ClockStyleData1.BezelColor = ColorData1
        ColorData2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData2.BorderWidth = 0.01!
        ColorData2.BrushSBSScale = 1.0!
        ColorData2.Color1 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData2.Color2 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ClockStyleData1.CapColor = ColorData2
        ColorData3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(161, Byte), Integer))
        ColorData3.BorderWidth = 0.01!
        ColorData3.BrushAngle = 45.0!
        ColorData3.BrushSBSScale = 1.0!
        ColorData3.BrushType = DevComponents.DotNetBar.Controls.eBrushTypes.Linear
        ColorData3.Color1 = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(213, Byte), Integer))
        ColorData3.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ClockStyleData1.FaceColor = ColorData3
        ClockStyleData1.GlassAngle = -20
        ColorData4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData4.BorderWidth = 0.01!
        ColorData4.BrushSBSScale = 1.0!
        ColorData4.Color1 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData4.Color2 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ClockHandStyleData1.HandColor = ColorData4
        ClockHandStyleData1.Length = 0.55!
        ClockHandStyleData1.Width = 0.015!
        ClockStyleData1.HourHandStyle = ClockHandStyleData1
        ColorData5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ColorData5.BorderWidth = 0.01!
        ColorData5.BrushSBSScale = 1.0!
        ColorData5.BrushType = DevComponents.DotNetBar.Controls.eBrushTypes.Linear
        ColorData5.Color1 = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(154, Byte), Integer))
        ColorData5.Color2 = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(154, Byte), Integer))
        ClockStyleData1.LargeTickColor = ColorData5
        ColorData6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData6.BorderWidth = 0.01!
        ColorData6.BrushSBSScale = 1.0!
        ColorData6.Color1 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData6.Color2 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ClockHandStyleData2.HandColor = ColorData6
        ClockHandStyleData2.Length = 0.8!
        ClockHandStyleData2.Width = 0.01!
        ClockStyleData1.MinuteHandStyle = ClockHandStyleData2
        ClockStyleData1.NumberFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        ColorData7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData7.BorderWidth = 0.01!
        ColorData7.BrushSBSScale = 1.0!
        ColorData7.Color1 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ColorData7.Color2 = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(138, Byte), Integer))
        ClockHandStyleData3.HandColor = ColorData7
        ClockHandStyleData3.HandStyle = DevComponents.DotNetBar.Controls.eHandStyles.Style2
        ClockHandStyleData3.Length = 0.8!
        ClockHandStyleData3.Width = 0.005!
        ClockStyleData1.SecondHandStyle = ClockHandStyleData3
        ColorData8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ColorData8.BorderWidth = 0.01!
        ColorData8.BrushSBSScale = 1.0!
        ColorData8.BrushType = DevComponents.DotNetBar.Controls.eBrushTypes.Linear
        ColorData8.Color1 = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(154, Byte), Integer))
        ColorData8.Color2 = System.Drawing.Color.FromArgb(CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(154, Byte), Integer))
        ClockStyleData1.SmallTickColor = ColorData8
        ClockStyleData1.Style = DevComponents.DotNetBar.Controls.eClockStyles.Custom
        Me.AnalogClockControl1.ClockStyleData = ClockStyleData1
        Me.AnalogClockControl1.Location = New System.Drawing.Point(770, 211)
        Me.AnalogClockControl1.Name = "AnalogClockControl1"
        Me.AnalogClockControl1.Size = New System.Drawing.Size(175, 175)
        Me.AnalogClockControl1.TabIndex = 1
        Me.AnalogClockControl1.Text = "AnalogClockControl1"
        Me.AnalogClockControl1.Value = New Date(2014, 4, 16, 19, 33, 45, 338)
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar1.FirstDayOfWeek = System.Windows.Forms.Day.Saturday
        Me.MonthCalendar1.Location = New System.Drawing.Point(687, 18)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.ShowWeekNumbers = True
        Me.MonthCalendar1.TabIndex = 0
        '
        'MetroTilePanel1
        '
        Me.MetroTilePanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroTilePanel1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.MetroTilePanel1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.MetroTilePanel1.BackgroundStyle.Class = "MetroTilePanel"
        Me.MetroTilePanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTilePanel1.ContainerControlProcessDialogKey = True
        Me.MetroTilePanel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroTilePanel1.DragDropSupport = True
        Me.MetroTilePanel1.EnableDragDrop = True
        Me.MetroTilePanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1, Me.ItemContainer2, Me.ItemContainer3, Me.ItemContainer4, Me.ItemContainer5, Me.ItemContainer6, Me.ItemContainer8, Me.ItemContainer9, Me.ItemContainer10, Me.ItemContainer11, Me.ItemContainer12, Me.ItemContainer13, Me.ItemContainer14, Me.ItemContainer15, Me.ItemContainer16})
        Me.MetroTilePanel1.Location = New System.Drawing.Point(27, 18)
        Me.MetroTilePanel1.Name = "MetroTilePanel1"
        Me.MetroTilePanel1.ScrollBarAppearance = DevComponents.DotNetBar.eScrollBarAppearance.ApplicationScroll
        Me.MetroTilePanel1.Size = New System.Drawing.Size(648, 400)
        Me.MetroTilePanel1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MetroTilePanel1.TabIndex = 3
        Me.MetroTilePanel1.Text = "MetroTilePanel1"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.MultiLine = True
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem1, Me.MetroTileItem2, Me.MetroTileItem3, Me.MetroTileItem4})
        Me.ItemContainer1.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.TitleText = "البداية"
        '
        'MetroTileItem1
        '
        Me.MetroTileItem1.Name = "MetroTileItem1"
        Me.MetroTileItem1.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem1.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem1.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem2
        '
        Me.MetroTileItem2.Name = "MetroTileItem2"
        Me.MetroTileItem2.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem2.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem2.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem3
        '
        Me.MetroTileItem3.Name = "MetroTileItem3"
        Me.MetroTileItem3.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem3.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem3.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem4
        '
        Me.MetroTileItem4.Name = "MetroTileItem4"
        Me.MetroTileItem4.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem4.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem4.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.MultiLine = True
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem5, Me.MetroTileItem6, Me.MetroTileItem7, Me.MetroTileItem8})
        Me.ItemContainer2.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.TitleText = "عرض"
        '
        'MetroTileItem5
        '
        Me.MetroTileItem5.Name = "MetroTileItem5"
        Me.MetroTileItem5.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem5.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem5.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem6
        '
        Me.MetroTileItem6.Name = "MetroTileItem6"
        Me.MetroTileItem6.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem6.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem6.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem7
        '
        Me.MetroTileItem7.Name = "MetroTileItem7"
        Me.MetroTileItem7.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem7.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem7.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem8
        '
        Me.MetroTileItem8.Name = "MetroTileItem8"
        Me.MetroTileItem8.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem8.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem8.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.MultiLine = True
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem11, Me.MetroTileItem12, Me.MetroTileItem13, Me.MetroTileItem14})
        Me.ItemContainer3.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.TitleText = "سندات"
        '
        'MetroTileItem11
        '
        Me.MetroTileItem11.Name = "MetroTileItem11"
        Me.MetroTileItem11.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem11.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem11.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem12
        '
        Me.MetroTileItem12.Name = "MetroTileItem12"
        Me.MetroTileItem12.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem12.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem12.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem13
        '
        Me.MetroTileItem13.Name = "MetroTileItem13"
        Me.MetroTileItem13.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem13.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem13.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem14
        '
        Me.MetroTileItem14.Name = "MetroTileItem14"
        Me.MetroTileItem14.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem14.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem14.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.MultiLine = True
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem15, Me.MetroTileItem16, Me.MetroTileItem17, Me.MetroTileItem18})
        Me.ItemContainer4.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.TitleText = "فواتير"
        '
        'MetroTileItem15
        '
        Me.MetroTileItem15.Name = "MetroTileItem15"
        Me.MetroTileItem15.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem15.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem15.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem16
        '
        Me.MetroTileItem16.Name = "MetroTileItem16"
        Me.MetroTileItem16.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem16.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem16.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem17
        '
        Me.MetroTileItem17.Name = "MetroTileItem17"
        Me.MetroTileItem17.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem17.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem17.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem18
        '
        Me.MetroTileItem18.Name = "MetroTileItem18"
        Me.MetroTileItem18.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem18.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem18.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer5
        '
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.MultiLine = True
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem19, Me.MetroTileItem20, Me.MetroTileItem21, Me.MetroTileItem22})
        Me.ItemContainer5.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.TitleText = "تصنيع"
        '
        'MetroTileItem19
        '
        Me.MetroTileItem19.Name = "MetroTileItem19"
        Me.MetroTileItem19.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem19.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem19.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem20
        '
        Me.MetroTileItem20.Name = "MetroTileItem20"
        Me.MetroTileItem20.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem20.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem20.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem21
        '
        Me.MetroTileItem21.Name = "MetroTileItem21"
        Me.MetroTileItem21.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem21.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem21.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem22
        '
        Me.MetroTileItem22.Name = "MetroTileItem22"
        Me.MetroTileItem22.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem22.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem22.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer6
        '
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.MultiLine = True
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem23, Me.MetroTileItem24, Me.MetroTileItem25, Me.MetroTileItem26})
        Me.ItemContainer6.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.TitleText = "تقارير مالية"
        '
        'MetroTileItem23
        '
        Me.MetroTileItem23.Name = "MetroTileItem23"
        Me.MetroTileItem23.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem23.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem23.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem24
        '
        Me.MetroTileItem24.Name = "MetroTileItem24"
        Me.MetroTileItem24.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem24.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem24.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem25
        '
        Me.MetroTileItem25.Name = "MetroTileItem25"
        Me.MetroTileItem25.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem25.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem25.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem26
        '
        Me.MetroTileItem26.Name = "MetroTileItem26"
        Me.MetroTileItem26.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem26.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem26.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer8
        '
        Me.ItemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.MultiLine = True
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem31, Me.MetroTileItem32, Me.MetroTileItem33, Me.MetroTileItem34})
        Me.ItemContainer8.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.TitleText = "تقارير مواد"
        '
        'MetroTileItem31
        '
        Me.MetroTileItem31.Name = "MetroTileItem31"
        Me.MetroTileItem31.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem31.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem31.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem32
        '
        Me.MetroTileItem32.Name = "MetroTileItem32"
        Me.MetroTileItem32.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem32.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem32.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem33
        '
        Me.MetroTileItem33.Name = "MetroTileItem33"
        Me.MetroTileItem33.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem33.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem33.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem34
        '
        Me.MetroTileItem34.Name = "MetroTileItem34"
        Me.MetroTileItem34.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem34.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem34.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer9
        '
        Me.ItemContainer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.MultiLine = True
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem35, Me.MetroTileItem36, Me.MetroTileItem37, Me.MetroTileItem38})
        Me.ItemContainer9.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer9.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.TitleText = "التقسيط"
        '
        'MetroTileItem35
        '
        Me.MetroTileItem35.Name = "MetroTileItem35"
        Me.MetroTileItem35.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem35.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem35.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem36
        '
        Me.MetroTileItem36.Name = "MetroTileItem36"
        Me.MetroTileItem36.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem36.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem36.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem37
        '
        Me.MetroTileItem37.Name = "MetroTileItem37"
        Me.MetroTileItem37.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem37.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem37.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem38
        '
        Me.MetroTileItem38.Name = "MetroTileItem38"
        Me.MetroTileItem38.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem38.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem38.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer10
        '
        Me.ItemContainer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.MultiLine = True
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem39, Me.MetroTileItem40, Me.MetroTileItem41, Me.MetroTileItem42})
        Me.ItemContainer10.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer10.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.TitleText = "العقارات"
        '
        'MetroTileItem39
        '
        Me.MetroTileItem39.Name = "MetroTileItem39"
        Me.MetroTileItem39.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem39.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem39.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem40
        '
        Me.MetroTileItem40.Name = "MetroTileItem40"
        Me.MetroTileItem40.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem40.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem40.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem41
        '
        Me.MetroTileItem41.Name = "MetroTileItem41"
        Me.MetroTileItem41.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem41.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem41.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem42
        '
        Me.MetroTileItem42.Name = "MetroTileItem42"
        Me.MetroTileItem42.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem42.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem42.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer11
        '
        Me.ItemContainer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.MultiLine = True
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem43, Me.MetroTileItem44, Me.MetroTileItem45, Me.MetroTileItem46})
        Me.ItemContainer11.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer11.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.TitleText = "السيارات"
        '
        'MetroTileItem43
        '
        Me.MetroTileItem43.Name = "MetroTileItem43"
        Me.MetroTileItem43.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem43.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem43.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem44
        '
        Me.MetroTileItem44.Name = "MetroTileItem44"
        Me.MetroTileItem44.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem44.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem44.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem45
        '
        Me.MetroTileItem45.Name = "MetroTileItem45"
        Me.MetroTileItem45.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem45.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem45.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem46
        '
        Me.MetroTileItem46.Name = "MetroTileItem46"
        Me.MetroTileItem46.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem46.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem46.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer12
        '
        Me.ItemContainer12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.MultiLine = True
        Me.ItemContainer12.Name = "ItemContainer12"
        Me.ItemContainer12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem47, Me.MetroTileItem48, Me.MetroTileItem49, Me.MetroTileItem50})
        Me.ItemContainer12.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer12.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.TitleText = "الاصول الثابتة"
        '
        'MetroTileItem47
        '
        Me.MetroTileItem47.Name = "MetroTileItem47"
        Me.MetroTileItem47.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem47.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem47.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem48
        '
        Me.MetroTileItem48.Name = "MetroTileItem48"
        Me.MetroTileItem48.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem48.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem48.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem49
        '
        Me.MetroTileItem49.Name = "MetroTileItem49"
        Me.MetroTileItem49.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem49.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem49.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem50
        '
        Me.MetroTileItem50.Name = "MetroTileItem50"
        Me.MetroTileItem50.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem50.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem50.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer13
        '
        Me.ItemContainer13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.MultiLine = True
        Me.ItemContainer13.Name = "ItemContainer13"
        Me.ItemContainer13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem51, Me.MetroTileItem52, Me.MetroTileItem53, Me.MetroTileItem54})
        Me.ItemContainer13.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer13.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.TitleText = "التقارير الختامية"
        '
        'MetroTileItem51
        '
        Me.MetroTileItem51.Name = "MetroTileItem51"
        Me.MetroTileItem51.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem51.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem51.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem52
        '
        Me.MetroTileItem52.Name = "MetroTileItem52"
        Me.MetroTileItem52.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem52.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem52.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem53
        '
        Me.MetroTileItem53.Name = "MetroTileItem53"
        Me.MetroTileItem53.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem53.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem53.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem54
        '
        Me.MetroTileItem54.Name = "MetroTileItem54"
        Me.MetroTileItem54.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem54.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem54.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer14
        '
        Me.ItemContainer14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.MultiLine = True
        Me.ItemContainer14.Name = "ItemContainer14"
        Me.ItemContainer14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem55, Me.MetroTileItem56, Me.MetroTileItem57, Me.MetroTileItem58})
        Me.ItemContainer14.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer14.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.TitleText = "خيارات"
        '
        'MetroTileItem55
        '
        Me.MetroTileItem55.Name = "MetroTileItem55"
        Me.MetroTileItem55.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem55.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem55.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem56
        '
        Me.MetroTileItem56.Name = "MetroTileItem56"
        Me.MetroTileItem56.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem56.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem56.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem57
        '
        Me.MetroTileItem57.Name = "MetroTileItem57"
        Me.MetroTileItem57.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem57.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem57.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem58
        '
        Me.MetroTileItem58.Name = "MetroTileItem58"
        Me.MetroTileItem58.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem58.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem58.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer15
        '
        Me.ItemContainer15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.MultiLine = True
        Me.ItemContainer15.Name = "ItemContainer15"
        Me.ItemContainer15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem59, Me.MetroTileItem60, Me.MetroTileItem61, Me.MetroTileItem62})
        Me.ItemContainer15.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer15.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.TitleText = "حول البرنامج"
        '
        'MetroTileItem59
        '
        Me.MetroTileItem59.Name = "MetroTileItem59"
        Me.MetroTileItem59.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem59.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem59.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem60
        '
        Me.MetroTileItem60.Name = "MetroTileItem60"
        Me.MetroTileItem60.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem60.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem60.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem61
        '
        Me.MetroTileItem61.Name = "MetroTileItem61"
        Me.MetroTileItem61.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem61.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem61.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem62
        '
        Me.MetroTileItem62.Name = "MetroTileItem62"
        Me.MetroTileItem62.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem62.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem62.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer16
        '
        Me.ItemContainer16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer16.MultiLine = True
        Me.ItemContainer16.Name = "ItemContainer16"
        Me.ItemContainer16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem63, Me.MetroTileItem64, Me.MetroTileItem65, Me.MetroTileItem66})
        Me.ItemContainer16.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer16.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer16.TitleText = "اتصل بنا"
        '
        'MetroTileItem63
        '
        Me.MetroTileItem63.Name = "MetroTileItem63"
        Me.MetroTileItem63.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem63.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem63.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem64
        '
        Me.MetroTileItem64.Name = "MetroTileItem64"
        Me.MetroTileItem64.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem64.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem64.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem65
        '
        Me.MetroTileItem65.Name = "MetroTileItem65"
        Me.MetroTileItem65.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem65.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem65.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem66
        '
        Me.MetroTileItem66.Name = "MetroTileItem66"
        Me.MetroTileItem66.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem66.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem66.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTilePanel2
        '
        Me.MetroTilePanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroTilePanel2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.MetroTilePanel2.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.MetroTilePanel2.BackgroundStyle.Class = "MetroTilePanel"
        Me.MetroTilePanel2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTilePanel2.ContainerControlProcessDialogKey = True
        Me.MetroTilePanel2.DragDropSupport = True
        Me.MetroTilePanel2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem9, Me.MetroTileItem10})
        Me.MetroTilePanel2.ItemSpacing = 10
        Me.MetroTilePanel2.Location = New System.Drawing.Point(734, 440)
        Me.MetroTilePanel2.Name = "MetroTilePanel2"
        Me.MetroTilePanel2.Size = New System.Drawing.Size(238, 240)
        Me.MetroTilePanel2.TabIndex = 4
        Me.MetroTilePanel2.Text = "MetroTilePanel2"
        '
        'MetroTileItem9
        '
        Me.MetroTileItem9.Image = CType(resources.GetObject("MetroTileItem9.Image"), System.Drawing.Image)
        Me.MetroTileItem9.ImageIndent = New System.Drawing.Point(0, 0)
        Me.MetroTileItem9.Name = "MetroTileItem9"
        Me.MetroTileItem9.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem9.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem9.TileSize = New System.Drawing.Size(96, 130)
        Me.MetroTileItem9.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem9.TitleText = "الحاسبة"
        Me.MetroTileItem9.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'MetroTileItem10
        '
        Me.MetroTileItem10.Image = CType(resources.GetObject("MetroTileItem10.Image"), System.Drawing.Image)
        Me.MetroTileItem10.Name = "MetroTileItem10"
        Me.MetroTileItem10.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem10.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Blue
        Me.MetroTileItem10.TileSize = New System.Drawing.Size(96, 130)
        Me.MetroTileItem10.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem10.TitleText = "شيكات"
        Me.MetroTileItem10.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.MetroTileItem10.TitleTextColor = System.Drawing.Color.White
        '
        'ItemContainer7
        '
        Me.ItemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.MultiLine = True
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MetroTileItem27, Me.MetroTileItem28, Me.MetroTileItem29, Me.MetroTileItem30})
        Me.ItemContainer7.TitleStyle.Class = "MetroTileGroupTitle"
        Me.ItemContainer7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.TitleText = "فواتير"
        '
        'MetroTileItem27
        '
        Me.MetroTileItem27.Name = "MetroTileItem27"
        Me.MetroTileItem27.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem27.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem27.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem28
        '
        Me.MetroTileItem28.Name = "MetroTileItem28"
        Me.MetroTileItem28.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem28.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem28.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem29
        '
        Me.MetroTileItem29.Name = "MetroTileItem29"
        Me.MetroTileItem29.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem29.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem29.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MetroTileItem30
        '
        Me.MetroTileItem30.Name = "MetroTileItem30"
        Me.MetroTileItem30.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem30.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem30.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'MetroTileItem67
        '
        Me.MetroTileItem67.Image = CType(resources.GetObject("MetroTileItem67.Image"), System.Drawing.Image)
        Me.MetroTileItem67.ImageIndent = New System.Drawing.Point(0, 0)
        Me.MetroTileItem67.Name = "MetroTileItem67"
        Me.MetroTileItem67.SymbolColor = System.Drawing.Color.Empty
        Me.MetroTileItem67.TileColor = DevComponents.DotNetBar.Metro.eMetroTileColor.Default
        Me.MetroTileItem67.TileSize = New System.Drawing.Size(96, 130)
        Me.MetroTileItem67.TileStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MetroTileItem67.TitleText = "الحاسبة"
        Me.MetroTileItem67.TitleTextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Location = New System.Drawing.Point(46, 424)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(76, 20)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 5
        Me.ButtonX1.Text = "البداية"
        '
        'Form200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1008, 746)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.MetroTilePanel2)
        Me.Controls.Add(Me.MetroTilePanel1)
        Me.Controls.Add(Me.AnalogClockControl1)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form200"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorroRio®"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents AnalogClockControl1 As DevComponents.DotNetBar.Controls.AnalogClockControl
    Friend WithEvents MetroTilePanel1 As DevComponents.DotNetBar.Metro.MetroTilePanel
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem1 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem2 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem3 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem4 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem5 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem6 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem7 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem8 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTilePanel2 As DevComponents.DotNetBar.Metro.MetroTilePanel
    Friend WithEvents MetroTileItem9 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem10 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem11 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem12 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem13 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem14 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem15 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem16 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem17 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem18 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem19 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem20 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem21 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem22 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem23 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem24 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem25 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem26 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem31 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem32 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem33 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem34 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem35 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem36 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem37 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem38 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem39 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem40 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem41 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem42 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem43 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem44 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem45 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem46 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer12 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem47 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem48 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem49 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem50 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer13 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem51 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem52 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem53 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem54 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer14 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem55 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem56 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem57 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem58 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem27 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem28 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem29 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem30 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer15 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem59 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem60 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem61 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem62 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ItemContainer16 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MetroTileItem63 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem64 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem65 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents MetroTileItem66 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MetroTileItem67 As DevComponents.DotNetBar.Metro.MetroTileItem
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX

End Class
