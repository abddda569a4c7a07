Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ButtonItem0701.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0701.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF1)
        resources.ApplyResources(Me.ButtonItem0701, "ButtonItem0701")
        Me.ButtonItem0702.Image = CType(resources.GetObject("ButtonItem0702.Image"), System.Drawing.Image)
        Me.ButtonItem0702.Name = "ButtonItem0702"
        Me.ButtonItem0702.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0702.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF2)
        resources.ApplyResources(Me.ButtonItem0702, "ButtonItem0702")
        Me.ButtonItem0703.Image = CType(resources.GetObject("ButtonItem0703.Image"), System.Drawing.Image)
        Me.ButtonItem0703.Name = "ButtonItem0703"
        Me.ButtonItem0703.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0703.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF3)
        resources.ApplyResources(Me.ButtonItem0703, "ButtonItem0703")
        Me.ButtonItem93.Image = CType(resources.GetObject("ButtonItem93.Image"), System.Drawing.Image)
        Me.ButtonItem93.Name = "ButtonItem93"
        Me.ButtonItem93.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem93, "ButtonItem93")
        Me.ButtonItem63.BeginGroup = True
        Me.ButtonItem63.Image = CType(resources.GetObject("ButtonItem63.Image"), System.Drawing.Image)
        Me.ButtonItem63.Name = "ButtonItem63"
        Me.ButtonItem63.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem63, "ButtonItem63")
        Me.ButtonItem64.Image = CType(resources.GetObject("ButtonItem64.Image"), System.Drawing.Image)
        Me.ButtonItem64.Name = "ButtonItem64"
        Me.ButtonItem64.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem64, "ButtonItem64")
        Me.ButtonItem72.Image = CType(resources.GetObject("ButtonItem72.Image"), System.Drawing.Image)
        Me.ButtonItem72.Name = "ButtonItem72"
        Me.ButtonItem72.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem72, "ButtonItem72")
        Me.ButtonItem0704.BeginGroup = True
        Me.ButtonItem0704.Image = CType(resources.GetObject("ButtonItem0704.Image"), System.Drawing.Image)
        Me.ButtonItem0704.Name = "ButtonItem0704"
        Me.ButtonItem0704.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0704.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF4)
        resources.ApplyResources(Me.ButtonItem0704, "ButtonItem0704")
        Me.ButtonItem0705.Image = CType(resources.GetObject("ButtonItem0705.Image"), System.Drawing.Image)
        Me.ButtonItem0705.Name = "ButtonItem0705"
        Me.ButtonItem0705.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0705.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF5)
        resources.ApplyResources(Me.ButtonItem0705, "ButtonItem0705")
        Me.ButtonItem0706.Image = CType(resources.GetObject("ButtonItem0706.Image"), System.Drawing.Image)
        Me.ButtonItem0706.Name = "ButtonItem0706"
        Me.ButtonItem0706.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0706.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF6)
        resources.ApplyResources(Me.ButtonItem0706, "ButtonItem0706")
        Me.ButtonItem21.BeginGroup = True
        Me.ButtonItem21.Image = CType(resources.GetObject("ButtonItem21.Image"), System.Drawing.Image)
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem21, "ButtonItem21")
        Me.ButtonItem31.Image = CType(resources.GetObject("ButtonItem31.Image"), System.Drawing.Image)
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem31, "ButtonItem31")
        Me.ButtonItem0707.BeginGroup = True
        Me.ButtonItem0707.Image = CType(resources.GetObject("ButtonItem0707.Image"), System.Drawing.Image)
        Me.ButtonItem0707.Name = "ButtonItem0707"
        Me.ButtonItem0707.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0707.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF7)
        resources.ApplyResources(Me.ButtonItem0707, "ButtonItem0707")
        Me.ButtonItem0708.Image = CType(resources.GetObject("ButtonItem0708.Image"), System.Drawing.Image)
        Me.ButtonItem0708.Name = "ButtonItem0708"
        Me.ButtonItem0708.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0708.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF8)
        resources.ApplyResources(Me.ButtonItem0708, "ButtonItem0708")
        Me.ButtonItem0709.BeginGroup = True
        Me.ButtonItem0709.Image = CType(resources.GetObject("ButtonItem0709.Image"), System.Drawing.Image)
        Me.ButtonItem0709.Name = "ButtonItem0709"
        Me.ButtonItem0709.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0709.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF9)
        resources.ApplyResources(Me.ButtonItem0709, "ButtonItem0709")
        Me.ButtonItem0710.Image = CType(resources.GetObject("ButtonItem0710.Image"), System.Drawing.Image)
        Me.ButtonItem0710.Name = "ButtonItem0710"
        Me.ButtonItem0710.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0710.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF11)
        resources.ApplyResources(Me.ButtonItem0710, "ButtonItem0710")
        Me.ButtonItem0711.Image = CType(resources.GetObject("ButtonItem0711.Image"), System.Drawing.Image)
        Me.ButtonItem0711.Name = "ButtonItem0711"
        Me.ButtonItem0711.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem0711.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.ShiftF12)
        resources.ApplyResources(Me.ButtonItem0711, "ButtonItem0711")
        Me.ButtonItem113.BeginGroup = True
        Me.ButtonItem113.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem113.Image = CType(resources.GetObject("ButtonItem113.Image"), System.Drawing.Image)
        Me.ButtonItem113.Name = "ButtonItem113"
        Me.ButtonItem113.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem113.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem114, Me.ButtonItem116, Me.ButtonItem115})
        resources.ApplyResources(Me.ButtonItem113, "ButtonItem113")
        Me.ButtonItem114.BeginGroup = True
        Me.ButtonItem114.Image = CType(resources.GetObject("ButtonItem114.Image"), System.Drawing.Image)
        Me.ButtonItem114.Name = "ButtonItem114"
        Me.ButtonItem114.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem114, "ButtonItem114")
        Me.ButtonItem116.BeginGroup = True
        Me.ButtonItem116.Image = CType(resources.GetObject("ButtonItem116.Image"), System.Drawing.Image)
        Me.ButtonItem116.Name = "ButtonItem116"
        Me.ButtonItem116.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem116, "ButtonItem116")
        Me.ButtonItem115.BeginGroup = True
        Me.ButtonItem115.Image = CType(resources.GetObject("ButtonItem115.Image"), System.Drawing.Image)
        Me.ButtonItem115.Name = "ButtonItem115"
        Me.ButtonItem115.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem115, "ButtonItem115")
        Me.ButtonItem115.Visible = False
        Me.ButtonItem74.BeginGroup = True
        Me.ButtonItem74.Image = CType(resources.GetObject("ButtonItem74.Image"), System.Drawing.Image)
        Me.ButtonItem74.Name = "ButtonItem74"
        Me.ButtonItem74.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem74, "ButtonItem74")
        Me.ButtonItem75.Image = CType(resources.GetObject("ButtonItem75.Image"), System.Drawing.Image)
        Me.ButtonItem75.Name = "ButtonItem75"
        Me.ButtonItem75.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem75, "ButtonItem75")
        Me.ButtonItem87.BeginGroup = True
        Me.ButtonItem87.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem87.Image = CType(resources.GetObject("ButtonItem87.Image"), System.Drawing.Image)
        Me.ButtonItem87.Name = "ButtonItem87"
        Me.ButtonItem87.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem87.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem45, Me.ButtonItem88, Me.ButtonItem46, Me.ButtonItem52})
        resources.ApplyResources(Me.ButtonItem87, "ButtonItem87")
        Me.ButtonItem45.BeginGroup = True
        Me.ButtonItem45.Image = CType(resources.GetObject("ButtonItem45.Image"), System.Drawing.Image)
        Me.ButtonItem45.Name = "ButtonItem45"
        Me.ButtonItem45.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem45, "ButtonItem45")
        Me.ButtonItem88.Image = CType(resources.GetObject("ButtonItem88.Image"), System.Drawing.Image)
        Me.ButtonItem88.Name = "ButtonItem88"
        Me.ButtonItem88.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem88, "ButtonItem88")
        Me.ButtonItem46.Image = CType(resources.GetObject("ButtonItem46.Image"), System.Drawing.Image)
        Me.ButtonItem46.Name = "ButtonItem46"
        Me.ButtonItem46.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem46, "ButtonItem46")
        Me.ButtonItem52.Image = CType(resources.GetObject("ButtonItem52.Image"), System.Drawing.Image)
        Me.ButtonItem52.Name = "ButtonItem52"
        Me.ButtonItem52.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem52, "ButtonItem52")
        Me.ButtonItem06.FontBold = True
        Me.ButtonItem06.HotFontBold = True
        Me.ButtonItem06.Name = "ButtonItem06"
        Me.ButtonItem06.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem06.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem0601, Me.ButtonItem0602, Me.ButtonItem119, Me.ButtonItem120, Me.ButtonItem0603, Me.ButtonItem85, Me.ButtonItem0604, Me.ButtonItem0605, Me.ButtonItem0606, Me.ButtonItem0607, Me.ButtonItem0608, Me.ButtonItem0609, Me.ButtonItem0610, Me.ButtonItem0611, Me.ButtonItem55, Me.ButtonItem82, Me.ButtonItem0612, Me.ButtonItem0613, Me.ButtonItem19, Me.ButtonItem39, Me.ButtonItem62, Me.ButtonItem100, Me.ButtonItem118, Me.ButtonItem26})
        resources.ApplyResources(Me.ButtonItem06, "ButtonItem06")
        Me.ButtonItem120.BeginGroup = True
        Me.ButtonItem120.Image = CType(resources.GetObject("ButtonItem120.Image"), System.Drawing.Image)
        Me.ButtonItem120.Name = "ButtonItem120"
        Me.ButtonItem120.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem121, Me.ButtonItem126})
        resources.ApplyResources(Me.ButtonItem120, "ButtonItem120")
        Me.ButtonItem121.Enabled = False
        Me.ButtonItem121.Image = CType(resources.GetObject("ButtonItem121.Image"), System.Drawing.Image)
        Me.ButtonItem121.Name = "ButtonItem121"
        resources.ApplyResources(Me.ButtonItem121, "ButtonItem121")
        Me.ButtonItem126.Image = CType(resources.GetObject("ButtonItem126.Image"), System.Drawing.Image)
        Me.ButtonItem126.Name = "ButtonItem126"
        resources.ApplyResources(Me.ButtonItem126, "ButtonItem126")
        Me.ButtonItem0601.Image = CType(resources.GetObject("ButtonItem0601.Image"), System.Drawing.Image)
        Me.ButtonItem0601.Name = "ButtonItem0601"
        Me.ButtonItem0601.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0601, "ButtonItem0601")
        Me.ButtonItem0602.Image = CType(resources.GetObject("ButtonItem0602.Image"), System.Drawing.Image)
        Me.ButtonItem0602.Name = "ButtonItem0602"
        Me.ButtonItem0602.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0602, "ButtonItem0602")
        Me.ButtonItem119.Image = CType(resources.GetObject("ButtonItem119.Image"), System.Drawing.Image)
        Me.ButtonItem119.Name = "ButtonItem119"
        Me.ButtonItem119.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem119, "ButtonItem119")
        Me.ButtonItem0603.BeginGroup = True
        Me.ButtonItem0603.Image = CType(resources.GetObject("ButtonItem0603.Image"), System.Drawing.Image)
        Me.ButtonItem0603.Name = "ButtonItem0603"
        Me.ButtonItem0603.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0603, "ButtonItem0603")
        Me.ButtonItem85.Image = CType(resources.GetObject("ButtonItem85.Image"), System.Drawing.Image)
        Me.ButtonItem85.Name = "ButtonItem85"
        Me.ButtonItem85.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem85, "ButtonItem85")
        Me.ButtonItem0604.BeginGroup = True
        Me.ButtonItem0604.Image = CType(resources.GetObject("ButtonItem0604.Image"), System.Drawing.Image)
        Me.ButtonItem0604.Name = "ButtonItem0604"
        Me.ButtonItem0604.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0604, "ButtonItem0604")
        Me.ButtonItem0605.Image = CType(resources.GetObject("ButtonItem0605.Image"), System.Drawing.Image)
        Me.ButtonItem0605.Name = "ButtonItem0605"
        Me.ButtonItem0605.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0605, "ButtonItem0605")
        Me.ButtonItem0606.Image = CType(resources.GetObject("ButtonItem0606.Image"), System.Drawing.Image)
        Me.ButtonItem0606.Name = "ButtonItem0606"
        Me.ButtonItem0606.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0606, "ButtonItem0606")
        Me.ButtonItem0607.BeginGroup = True
        Me.ButtonItem0607.Image = CType(resources.GetObject("ButtonItem0607.Image"), System.Drawing.Image)
        Me.ButtonItem0607.Name = "ButtonItem0607"
        Me.ButtonItem0607.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0607, "ButtonItem0607")
        Me.ButtonItem0608.Image = CType(resources.GetObject("ButtonItem0608.Image"), System.Drawing.Image)
        Me.ButtonItem0608.Name = "ButtonItem0608"
        Me.ButtonItem0608.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0608, "ButtonItem0608")
        Me.ButtonItem0609.BeginGroup = True
        Me.ButtonItem0609.Image = CType(resources.GetObject("ButtonItem0609.Image"), System.Drawing.Image)
        Me.ButtonItem0609.Name = "ButtonItem0609"
        Me.ButtonItem0609.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0609, "ButtonItem0609")
        Me.ButtonItem0610.Image = CType(resources.GetObject("ButtonItem0610.Image"), System.Drawing.Image)
        Me.ButtonItem0610.Name = "ButtonItem0610"
        Me.ButtonItem0610.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0610, "ButtonItem0610")
        Me.ButtonItem0611.Image = CType(resources.GetObject("ButtonItem0611.Image"), System.Drawing.Image)
        Me.ButtonItem0611.Name = "ButtonItem0611"
        Me.ButtonItem0611.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0611, "ButtonItem0611")
        Me.ButtonItem55.Image = CType(resources.GetObject("ButtonItem55.Image"), System.Drawing.Image)
        Me.ButtonItem55.Name = "ButtonItem55"
        Me.ButtonItem55.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem55, "ButtonItem55")
        Me.ButtonItem82.Image = CType(resources.GetObject("ButtonItem82.Image"), System.Drawing.Image)
        Me.ButtonItem82.Name = "ButtonItem82"
        Me.ButtonItem82.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem82, "ButtonItem82")
        Me.ButtonItem0612.BeginGroup = True
        Me.ButtonItem0612.Image = CType(resources.GetObject("ButtonItem0612.Image"), System.Drawing.Image)
        Me.ButtonItem0612.Name = "ButtonItem0612"
        Me.ButtonItem0612.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0612, "ButtonItem0612")
        Me.ButtonItem0613.Image = CType(resources.GetObject("ButtonItem0613.Image"), System.Drawing.Image)
        Me.ButtonItem0613.Name = "ButtonItem0613"
        Me.ButtonItem0613.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem0613, "ButtonItem0613")
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem19, "ButtonItem19")
        Me.ButtonItem39.BeginGroup = True
        Me.ButtonItem39.Image = CType(resources.GetObject("ButtonItem39.Image"), System.Drawing.Image)
        Me.ButtonItem39.Name = "ButtonItem39"
        Me.ButtonItem39.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem39, "ButtonItem39")
        Me.ButtonItem62.Image = CType(resources.GetObject("ButtonItem62.Image"), System.Drawing.Image)
        Me.ButtonItem62.Name = "ButtonItem62"
        Me.ButtonItem62.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem62, "ButtonItem62")
        Me.ButtonItem100.BeginGroup = True
        Me.ButtonItem100.Image = CType(resources.GetObject("ButtonItem100.Image"), System.Drawing.Image)
        Me.ButtonItem100.Name = "ButtonItem100"
        Me.ButtonItem100.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem100, "ButtonItem100")
        Me.ButtonItem118.Image = CType(resources.GetObject("ButtonItem118.Image"), System.Drawing.Image)
        Me.ButtonItem118.Name = "ButtonItem118"
        Me.ButtonItem118.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem118, "ButtonItem118")
        Me.ButtonItem26.Image = CType(resources.GetObject("ButtonItem26.Image"), System.Drawing.Image)
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem26, "ButtonItem26")
        Me.ButtonItem12.FontBold = True
        Me.ButtonItem12.HotFontBold = True
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1201, Me.ButtonItem1202, Me.ButtonItem1203, Me.ButtonItem1204})
        resources.ApplyResources(Me.ButtonItem12, "ButtonItem12")
        Me.ButtonItem1201.Image = CType(resources.GetObject("ButtonItem1201.Image"), System.Drawing.Image)
        Me.ButtonItem1201.Name = "ButtonItem1201"
        Me.ButtonItem1201.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1201, "ButtonItem1201")
        Me.ButtonItem1202.Image = CType(resources.GetObject("ButtonItem1202.Image"), System.Drawing.Image)
        Me.ButtonItem1202.Name = "ButtonItem1202"
        Me.ButtonItem1202.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1202, "ButtonItem1202")
        Me.ButtonItem1203.Image = CType(resources.GetObject("ButtonItem1203.Image"), System.Drawing.Image)
        Me.ButtonItem1203.Name = "ButtonItem1203"
        Me.ButtonItem1203.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1203, "ButtonItem1203")
        Me.ButtonItem1204.Image = CType(resources.GetObject("ButtonItem1204.Image"), System.Drawing.Image)
        Me.ButtonItem1204.Name = "ButtonItem1204"
        Me.ButtonItem1204.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1204, "ButtonItem1204")
        Me.ButtonItem13.FontBold = True
        Me.ButtonItem13.HotFontBold = True
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1301, Me.ButtonItem1302, Me.ButtonItem94, Me.ButtonItem1303, Me.ButtonItem53})
        resources.ApplyResources(Me.ButtonItem13, "ButtonItem13")
        Me.ButtonItem1301.Image = CType(resources.GetObject("ButtonItem1301.Image"), System.Drawing.Image)
        Me.ButtonItem1301.Name = "ButtonItem1301"
        Me.ButtonItem1301.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1301, "ButtonItem1301")
        Me.ButtonItem1302.Image = CType(resources.GetObject("ButtonItem1302.Image"), System.Drawing.Image)
        Me.ButtonItem1302.Name = "ButtonItem1302"
        Me.ButtonItem1302.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1302, "ButtonItem1302")
        Me.ButtonItem94.Image = CType(resources.GetObject("ButtonItem94.Image"), System.Drawing.Image)
        Me.ButtonItem94.Name = "ButtonItem94"
        Me.ButtonItem94.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem94.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem95, Me.ButtonItem96})
        resources.ApplyResources(Me.ButtonItem94, "ButtonItem94")
        Me.ButtonItem95.Image = CType(resources.GetObject("ButtonItem95.Image"), System.Drawing.Image)
        Me.ButtonItem95.Name = "ButtonItem95"
        resources.ApplyResources(Me.ButtonItem95, "ButtonItem95")
        Me.ButtonItem96.Image = CType(resources.GetObject("ButtonItem96.Image"), System.Drawing.Image)
        Me.ButtonItem96.Name = "ButtonItem96"
        resources.ApplyResources(Me.ButtonItem96, "ButtonItem96")
        Me.ButtonItem1303.BeginGroup = True
        Me.ButtonItem1303.Image = CType(resources.GetObject("ButtonItem1303.Image"), System.Drawing.Image)
        Me.ButtonItem1303.Name = "ButtonItem1303"
        Me.ButtonItem1303.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1303, "ButtonItem1303")
        Me.ButtonItem53.BeginGroup = True
        Me.ButtonItem53.Image = CType(resources.GetObject("ButtonItem53.Image"), System.Drawing.Image)
        Me.ButtonItem53.Name = "ButtonItem53"
        Me.ButtonItem53.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem53, "ButtonItem53")
        Me.ButtonItem53.Visible = False
        Me.ButtonItem15.FontBold = True
        Me.ButtonItem15.HotFontBold = True
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1501, Me.ButtonItem1502, Me.ButtonItem1503, Me.ButtonItem1504, Me.ButtonItem1505, Me.ButtonItem112, Me.ButtonItem1508, Me.ButtonItem1509, Me.ButtonItem1506, Me.ButtonItem1507})
        resources.ApplyResources(Me.ButtonItem15, "ButtonItem15")
        Me.ButtonItem1501.Image = CType(resources.GetObject("ButtonItem1501.Image"), System.Drawing.Image)
        Me.ButtonItem1501.Name = "ButtonItem1501"
        Me.ButtonItem1501.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1501, "ButtonItem1501")
        Me.ButtonItem1502.Image = CType(resources.GetObject("ButtonItem1502.Image"), System.Drawing.Image)
        Me.ButtonItem1502.Name = "ButtonItem1502"
        Me.ButtonItem1502.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1502, "ButtonItem1502")
        Me.ButtonItem1503.BeginGroup = True
        Me.ButtonItem1503.Image = CType(resources.GetObject("ButtonItem1503.Image"), System.Drawing.Image)
        Me.ButtonItem1503.Name = "ButtonItem1503"
        Me.ButtonItem1503.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1503, "ButtonItem1503")
        Me.ButtonItem1504.BeginGroup = True
        Me.ButtonItem1504.Enabled = False
        Me.ButtonItem1504.Image = CType(resources.GetObject("ButtonItem1504.Image"), System.Drawing.Image)
        Me.ButtonItem1504.Name = "ButtonItem1504"
        Me.ButtonItem1504.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1504.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem110})
        resources.ApplyResources(Me.ButtonItem1504, "ButtonItem1504")
        Me.ButtonItem110.BeginGroup = True
        Me.ButtonItem110.Image = CType(resources.GetObject("ButtonItem110.Image"), System.Drawing.Image)
        Me.ButtonItem110.Name = "ButtonItem110"
        Me.ButtonItem110.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem110, "ButtonItem110")
        Me.ButtonItem1505.Image = CType(resources.GetObject("ButtonItem1505.Image"), System.Drawing.Image)
        Me.ButtonItem1505.Name = "ButtonItem1505"
        Me.ButtonItem1505.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1505, "ButtonItem1505")
        Me.ButtonItem112.BeginGroup = True
        Me.ButtonItem112.Image = CType(resources.GetObject("ButtonItem112.Image"), System.Drawing.Image)
        Me.ButtonItem112.Name = "ButtonItem112"
        Me.ButtonItem112.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem112, "ButtonItem112")
        Me.ButtonItem1508.BeginGroup = True
        Me.ButtonItem1508.FontBold = True
        Me.ButtonItem1508.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem1508.Image = CType(resources.GetObject("ButtonItem1508.Image"), System.Drawing.Image)
        Me.ButtonItem1508.Name = "ButtonItem1508"
        Me.ButtonItem1508.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1508, "ButtonItem1508")
        Me.ButtonItem1509.FontBold = True
        Me.ButtonItem1509.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem1509.Name = "ButtonItem1509"
        Me.ButtonItem1509.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1509, "ButtonItem1509")
        Me.ButtonItem1506.BeginGroup = True
        Me.ButtonItem1506.FontBold = True
        Me.ButtonItem1506.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem1506.Image = CType(resources.GetObject("ButtonItem1506.Image"), System.Drawing.Image)
        Me.ButtonItem1506.Name = "ButtonItem1506"
        Me.ButtonItem1506.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1506, "ButtonItem1506")
        Me.ButtonItem1507.FontBold = True
        Me.ButtonItem1507.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem1507.Name = "ButtonItem1507"
        Me.ButtonItem1507.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem1507, "ButtonItem1507")
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.FontBold = True
        Me.ButtonItem14.ForeColor = System.Drawing.Color.Red
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem77, Me.ButtonItem1401, Me.ButtonItem68, Me.ButtonItem83})
        resources.ApplyResources(Me.ButtonItem14, "ButtonItem14")
        Me.ButtonItem77.Enabled = False
        Me.ButtonItem77.FontBold = True
        Me.ButtonItem77.Name = "ButtonItem77"
        Me.ButtonItem77.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem77.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1402, Me.ButtonItem80})
        resources.ApplyResources(Me.ButtonItem77, "ButtonItem77")
        Me.ButtonItem1402.FontBold = True
        Me.ButtonItem1402.Name = "ButtonItem1402"
        Me.ButtonItem1402.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1402.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem69, Me.ButtonItem140201, Me.ButtonItem2, Me.ButtonItem123, Me.ButtonItem6, Me.ButtonItem7, Me.ButtonItem9, Me.ButtonItem140203, Me.ButtonItem71, Me.ButtonItem140205, Me.ButtonItem18, Me.ButtonItem122})
        resources.ApplyResources(Me.ButtonItem1402, "ButtonItem1402")
        Me.ButtonItem69.BeginGroup = True
        Me.ButtonItem69.FontBold = True
        Me.ButtonItem69.ForeColor = System.Drawing.Color.Blue
        Me.ButtonItem69.Name = "ButtonItem69"
        Me.ButtonItem69.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem69, "ButtonItem69")
        Me.ButtonItem140201.BeginGroup = True
        Me.ButtonItem140201.FontBold = True
        Me.ButtonItem140201.Name = "ButtonItem140201"
        Me.ButtonItem140201.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140201, "ButtonItem140201")
        Me.ButtonItem2.BeginGroup = True
        Me.ButtonItem2.FontBold = True
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem2, "ButtonItem2")
        Me.ButtonItem123.FontBold = True
        Me.ButtonItem123.Name = "ButtonItem123"
        Me.ButtonItem123.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem123, "ButtonItem123")
        Me.ButtonItem6.FontBold = True
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem6, "ButtonItem6")
        Me.ButtonItem7.BeginGroup = True
        Me.ButtonItem7.FontBold = True
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem7, "ButtonItem7")
        Me.ButtonItem9.FontBold = True
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem9, "ButtonItem9")
        Me.ButtonItem140203.FontBold = True
        Me.ButtonItem140203.Name = "ButtonItem140203"
        Me.ButtonItem140203.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140203, "ButtonItem140203")
        Me.ButtonItem71.BeginGroup = True
        Me.ButtonItem71.FontBold = True
        Me.ButtonItem71.Name = "ButtonItem71"
        Me.ButtonItem71.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem71, "ButtonItem71")
        Me.ButtonItem140205.BeginGroup = True
        Me.ButtonItem140205.FontBold = True
        Me.ButtonItem140205.Name = "ButtonItem140205"
        Me.ButtonItem140205.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140205, "ButtonItem140205")
        Me.ButtonItem18.FontBold = True
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem18, "ButtonItem18")
        Me.ButtonItem122.FontBold = True
        Me.ButtonItem122.Name = "ButtonItem122"
        Me.ButtonItem122.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem122, "ButtonItem122")
        Me.ButtonItem80.FontBold = True
        Me.ButtonItem80.Name = "ButtonItem80"
        Me.ButtonItem80.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem80.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem84, Me.ButtonItem124, Me.ButtonItem86})
        resources.ApplyResources(Me.ButtonItem80, "ButtonItem80")
        Me.ButtonItem84.BeginGroup = True
        Me.ButtonItem84.FontBold = True
        Me.ButtonItem84.Name = "ButtonItem84"
        Me.ButtonItem84.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem84, "ButtonItem84")
        Me.ButtonItem124.FontBold = True
        Me.ButtonItem124.Name = "ButtonItem124"
        Me.ButtonItem124.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem124, "ButtonItem124")
        Me.ButtonItem86.FontBold = True
        Me.ButtonItem86.Name = "ButtonItem86"
        Me.ButtonItem86.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem86, "ButtonItem86")
        Me.ButtonItem1401.FontBold = True
        Me.ButtonItem1401.Name = "ButtonItem1401"
        Me.ButtonItem1401.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1401.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem140101, Me.ButtonItem140102, Me.ButtonItem140103, Me.ButtonItem140104, Me.ButtonItem140105, Me.ButtonItem140106, Me.ButtonItem140107, Me.ButtonItem140110, Me.ButtonItem140111, Me.ButtonItem140112, Me.ButtonItem140113})
        resources.ApplyResources(Me.ButtonItem1401, "ButtonItem1401")
        Me.ButtonItem140101.FontBold = True
        Me.ButtonItem140101.ForeColor = System.Drawing.Color.Blue
        Me.ButtonItem140101.Name = "ButtonItem140101"
        Me.ButtonItem140101.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140101, "ButtonItem140101")
        Me.ButtonItem140102.BeginGroup = True
        Me.ButtonItem140102.FontBold = True
        Me.ButtonItem140102.Name = "ButtonItem140102"
        Me.ButtonItem140102.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140102, "ButtonItem140102")
        Me.ButtonItem140103.FontBold = True
        Me.ButtonItem140103.Name = "ButtonItem140103"
        Me.ButtonItem140103.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140103, "ButtonItem140103")
        Me.ButtonItem140104.BeginGroup = True
        Me.ButtonItem140104.FontBold = True
        Me.ButtonItem140104.Name = "ButtonItem140104"
        Me.ButtonItem140104.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140104, "ButtonItem140104")
        Me.ButtonItem140105.FontBold = True
        Me.ButtonItem140105.Name = "ButtonItem140105"
        Me.ButtonItem140105.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140105, "ButtonItem140105")
        Me.ButtonItem140106.BeginGroup = True
        Me.ButtonItem140106.FontBold = True
        Me.ButtonItem140106.Name = "ButtonItem140106"
        Me.ButtonItem140106.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140106, "ButtonItem140106")
        Me.ButtonItem140107.FontBold = True
        Me.ButtonItem140107.Name = "ButtonItem140107"
        Me.ButtonItem140107.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140107, "ButtonItem140107")
        Me.ButtonItem140110.BeginGroup = True
        Me.ButtonItem140110.FontBold = True
        Me.ButtonItem140110.Name = "ButtonItem140110"
        Me.ButtonItem140110.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140110, "ButtonItem140110")
        Me.ButtonItem140111.FontBold = True
        Me.ButtonItem140111.Name = "ButtonItem140111"
        Me.ButtonItem140111.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140111, "ButtonItem140111")
        Me.ButtonItem140112.BeginGroup = True
        Me.ButtonItem140112.FontBold = True
        Me.ButtonItem140112.Name = "ButtonItem140112"
        Me.ButtonItem140112.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140112, "ButtonItem140112")
        Me.ButtonItem140113.FontBold = True
        Me.ButtonItem140113.Name = "ButtonItem140113"
        Me.ButtonItem140113.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem140113, "ButtonItem140113")
        Me.ButtonItem68.FontBold = True
        Me.ButtonItem68.Name = "ButtonItem68"
        Me.ButtonItem68.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem68.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem70, Me.ButtonItem73, Me.ButtonItem79})
        resources.ApplyResources(Me.ButtonItem68, "ButtonItem68")
        Me.ButtonItem70.FontBold = True
        Me.ButtonItem70.ForeColor = System.Drawing.Color.Blue
        Me.ButtonItem70.Name = "ButtonItem70"
        Me.ButtonItem70.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem70, "ButtonItem70")
        Me.ButtonItem73.BeginGroup = True
        Me.ButtonItem73.FontBold = True
        Me.ButtonItem73.Name = "ButtonItem73"
        Me.ButtonItem73.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem73, "ButtonItem73")
        Me.ButtonItem79.BeginGroup = True
        Me.ButtonItem79.FontBold = True
        Me.ButtonItem79.Name = "ButtonItem79"
        Me.ButtonItem79.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        resources.ApplyResources(Me.ButtonItem79, "ButtonItem79")
        Me.ButtonItem83.FontBold = True
        Me.ButtonItem83.ForeColor = System.Drawing.Color.Navy
        Me.ButtonItem83.Image = CType(resources.GetObject("ButtonItem83.Image"), System.Drawing.Image)
        Me.ButtonItem83.Name = "ButtonItem83"
        resources.ApplyResources(Me.ButtonItem83, "ButtonItem83")
        Me.ButtonItem16.FontBold = True
        Me.ButtonItem16.HotFontBold = True
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem1, Me.CheckBoxItem2})
        resources.ApplyResources(Me.ButtonItem16, "ButtonItem16")
        Me.CheckBoxItem1.Name = "CheckBoxItem1"
        resources.ApplyResources(Me.CheckBoxItem1, "CheckBoxItem1")
        Me.CheckBoxItem2.Name = "CheckBoxItem2"
        resources.ApplyResources(Me.CheckBoxItem2, "CheckBoxItem2")
        Me.ButtonItem17.FontBold = True
        Me.ButtonItem17.HotFontBold = True
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1701, Me.ButtonItem1702})
        resources.ApplyResources(Me.ButtonItem17, "ButtonItem17")
        Me.ButtonItem17.Visible = False
        Me.ButtonItem1701.Name = "ButtonItem1701"
        Me.ButtonItem1701.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1701.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftF3)
        resources.ApplyResources(Me.ButtonItem1701, "ButtonItem1701")
        Me.ButtonItem1702.Name = "ButtonItem1702"
        Me.ButtonItem1702.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.SystemDefault
        Me.ButtonItem1702.Shortcuts.Add(CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12, DevComponents.DotNetBar.eShortcut))
        resources.ApplyResources(Me.ButtonItem1702, "ButtonItem1702")
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label33.Name = "Label33"
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label25.Name = "Label25"
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label29.Name = "Label29"
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label32.Name = "Label32"
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label31.Name = "Label31"
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.ComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {resources.GetString("ComboBox3.Items"), resources.GetString("ComboBox3.Items1"), resources.GetString("ComboBox3.Items2"), resources.GetString("ComboBox3.Items3"), resources.GetString("ComboBox3.Items4"), resources.GetString("ComboBox3.Items5"), resources.GetString("ComboBox3.Items6"), resources.GetString("ComboBox3.Items7"), resources.GetString("ComboBox3.Items8"), resources.GetString("ComboBox3.Items9"), resources.GetString("ComboBox3.Items10"), resources.GetString("ComboBox3.Items11")})
        Me.ComboBox3.Name = "ComboBox3"
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label26.Name = "Label26"
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Value = New Date(2012, 11, 13, 0, 0, 0, 0)
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label27.Name = "Label27"
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {resources.GetString("ComboBox5.Items"), resources.GetString("ComboBox5.Items1"), resources.GetString("ComboBox5.Items2"), resources.GetString("ComboBox5.Items3"), resources.GetString("ComboBox5.Items4"), resources.GetString("ComboBox5.Items5")})
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {resources.GetString("ComboBox6.Items"), resources.GetString("ComboBox6.Items1"), resources.GetString("ComboBox6.Items2"), resources.GetString("ComboBox6.Items3"), resources.GetString("ComboBox6.Items4")})
        Me.ComboBox6.Name = "ComboBox6"
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Name = "Label5"
        Me.ComboBox7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {resources.GetString("ComboBox7.Items"), resources.GetString("ComboBox7.Items1"), resources.GetString("ComboBox7.Items2"), resources.GetString("ComboBox7.Items3"), resources.GetString("ComboBox7.Items4"), resources.GetString("ComboBox7.Items5"), resources.GetString("ComboBox7.Items6"), resources.GetString("ComboBox7.Items7"), resources.GetString("ComboBox7.Items8"), resources.GetString("ComboBox7.Items9"), resources.GetString("ComboBox7.Items10"), resources.GetString("ComboBox7.Items11"), resources.GetString("ComboBox7.Items12")})
        Me.ComboBox7.Name = "ComboBox7"
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label80.Name = "Label80"
        Me.ComboBox8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.ComboBox9, "ComboBox9")
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {resources.GetString("ComboBox9.Items"), resources.GetString("ComboBox9.Items1"), resources.GetString("ComboBox9.Items2"), resources.GetString("ComboBox9.Items3"), resources.GetString("ComboBox9.Items4"), resources.GetString("ComboBox9.Items5"), resources.GetString("ComboBox9.Items6"), resources.GetString("ComboBox9.Items7")})
        Me.ComboBox9.Name = "ComboBox9"
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label77.Name = "Label77"
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.Name = "Button28"
        Me.Button28.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label169, "Label169")
        Me.Label169.ForeColor = System.Drawing.Color.Red
        Me.Label169.Name = "Label169"
        resources.ApplyResources(Me.Label171, "Label171")
        Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label171.Name = "Label171"
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox11.Controls.Add(Me.ProgressBar1)
        Me.GroupBox11.Controls.Add(Me.ButtonX1)
        Me.GroupBox11.Controls.Add(Me.Label171)
        Me.GroupBox11.Controls.Add(Me.Label169)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Red
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        resources.ApplyResources(Me.ButtonX1, "ButtonX1")
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(20, 2, 2, 20)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.SymbolColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox10.Controls.Add(Me.Button29)
        Me.GroupBox10.Controls.Add(Me.Label221)
        Me.GroupBox10.Controls.Add(Me.Label220)
        Me.GroupBox10.Controls.Add(Me.Label219)
        Me.GroupBox10.Controls.Add(Me.Label211)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.ForeColor = System.Drawing.Color.Navy
        Me.Button29.Name = "Button29"

    End Sub

End Class
