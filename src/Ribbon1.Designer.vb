Partial Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory)
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ribbon1))
        Me.Tab1 = Me.Factory.CreateRibbonTab
        Me.Group1 = Me.Factory.CreateRibbonGroup
        Me.Button1 = Me.Factory.CreateRibbonButton
        Me.Button3 = Me.Factory.CreateRibbonButton
        Me.Menu1 = Me.Factory.CreateRibbonMenu
        Me.Button24 = Me.Factory.CreateRibbonButton
        Me.Button23 = Me.Factory.CreateRibbonButton
        Me.Button22 = Me.Factory.CreateRibbonButton
        Me.Button25 = Me.Factory.CreateRibbonButton
        Me.Button59 = Me.Factory.CreateRibbonButton
        Me.Button60 = Me.Factory.CreateRibbonButton
        Me.Button61 = Me.Factory.CreateRibbonButton
        Me.Button4 = Me.Factory.CreateRibbonButton
        Me.Group4 = Me.Factory.CreateRibbonGroup
        Me.Button14 = Me.Factory.CreateRibbonButton
        Me.Button15 = Me.Factory.CreateRibbonButton
        Me.Button33 = Me.Factory.CreateRibbonButton
        Me.Button31 = Me.Factory.CreateRibbonButton
        Me.Button32 = Me.Factory.CreateRibbonButton
        Me.Button29 = Me.Factory.CreateRibbonButton
        Me.Group2 = Me.Factory.CreateRibbonGroup
        Me.Button2 = Me.Factory.CreateRibbonButton
        Me.Button5 = Me.Factory.CreateRibbonButton
        Me.Button18 = Me.Factory.CreateRibbonButton
        Me.Button7 = Me.Factory.CreateRibbonButton
        Me.Button34 = Me.Factory.CreateRibbonButton
        Me.Button44 = Me.Factory.CreateRibbonButton
        Me.Group9 = Me.Factory.CreateRibbonGroup
        Me.Button30 = Me.Factory.CreateRibbonButton
        Me.Button36 = Me.Factory.CreateRibbonButton
        Me.Button28 = Me.Factory.CreateRibbonButton
        Me.Menu8 = Me.Factory.CreateRibbonMenu
        Me.Button68 = Me.Factory.CreateRibbonButton
        Me.Button69 = Me.Factory.CreateRibbonButton
        Me.Button70 = Me.Factory.CreateRibbonButton
        Me.Menu9 = Me.Factory.CreateRibbonMenu
        Me.Button62 = Me.Factory.CreateRibbonButton
        Me.Button63 = Me.Factory.CreateRibbonButton
        Me.Button64 = Me.Factory.CreateRibbonButton
        Me.Button65 = Me.Factory.CreateRibbonButton
        Me.Button66 = Me.Factory.CreateRibbonButton
        Me.Button67 = Me.Factory.CreateRibbonButton
        Me.Menu10 = Me.Factory.CreateRibbonMenu
        Me.Button71 = Me.Factory.CreateRibbonButton
        Me.Button72 = Me.Factory.CreateRibbonButton
        Me.Button73 = Me.Factory.CreateRibbonButton
        Me.Group7 = Me.Factory.CreateRibbonGroup
        Me.Menu3 = Me.Factory.CreateRibbonMenu
        Me.Button27 = Me.Factory.CreateRibbonButton
        Me.Button26 = Me.Factory.CreateRibbonButton
        Me.Button74 = Me.Factory.CreateRibbonButton
        Me.Button17 = Me.Factory.CreateRibbonButton
        Me.Menu2 = Me.Factory.CreateRibbonMenu
        Me.Button19 = Me.Factory.CreateRibbonButton
        Me.Button21 = Me.Factory.CreateRibbonButton
        Me.Button20 = Me.Factory.CreateRibbonButton
        Me.Menu6 = Me.Factory.CreateRibbonMenu
        Me.Button47 = Me.Factory.CreateRibbonButton
        Me.Button48 = Me.Factory.CreateRibbonButton
        Me.Button43 = Me.Factory.CreateRibbonButton
        Me.Menu4 = Me.Factory.CreateRibbonMenu
        Me.Button37 = Me.Factory.CreateRibbonButton
        Me.Button38 = Me.Factory.CreateRibbonButton
        Me.Button39 = Me.Factory.CreateRibbonButton
        Me.Button40 = Me.Factory.CreateRibbonButton
        Me.Button41 = Me.Factory.CreateRibbonButton
        Me.Button42 = Me.Factory.CreateRibbonButton
        Me.Menu5 = Me.Factory.CreateRibbonMenu
        Me.Button6 = Me.Factory.CreateRibbonButton
        Me.Button16 = Me.Factory.CreateRibbonButton
        Me.Group8 = Me.Factory.CreateRibbonGroup
        Me.Menu7 = Me.Factory.CreateRibbonMenu
        Me.Button52 = Me.Factory.CreateRibbonButton
        Me.Button53 = Me.Factory.CreateRibbonButton
        Me.Button54 = Me.Factory.CreateRibbonButton
        Me.Button55 = Me.Factory.CreateRibbonButton
        Me.Button56 = Me.Factory.CreateRibbonButton
        Me.Button35 = Me.Factory.CreateRibbonButton
        Me.Button45 = Me.Factory.CreateRibbonButton
        Me.Button46 = Me.Factory.CreateRibbonButton
        Me.Button51 = Me.Factory.CreateRibbonButton
        Me.Button57 = Me.Factory.CreateRibbonButton
        Me.Button49 = Me.Factory.CreateRibbonButton
        Me.Button50 = Me.Factory.CreateRibbonButton
        Me.Button58 = Me.Factory.CreateRibbonButton
        Me.Group3 = Me.Factory.CreateRibbonGroup
        Me.Button8 = Me.Factory.CreateRibbonButton
        Me.Button9 = Me.Factory.CreateRibbonButton
        Me.Button11 = Me.Factory.CreateRibbonButton
        Me.Button10 = Me.Factory.CreateRibbonButton
        Me.Button12 = Me.Factory.CreateRibbonButton
        Me.Button13 = Me.Factory.CreateRibbonButton
        Me.Tab1.SuspendLayout()
        Me.Group1.SuspendLayout()
        Me.Group4.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.Group9.SuspendLayout()
        Me.Group7.SuspendLayout()
        Me.Group8.SuspendLayout()
        Me.Group3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Groups.Add(Me.Group1)
        Me.Tab1.Groups.Add(Me.Group4)
        Me.Tab1.Groups.Add(Me.Group2)
        Me.Tab1.Groups.Add(Me.Group9)
        Me.Tab1.Groups.Add(Me.Group7)
        Me.Tab1.Groups.Add(Me.Group8)
        Me.Tab1.Groups.Add(Me.Group3)
        Me.Tab1.KeyTip = "D"
        Me.Tab1.Label = "独孤九剑"
        Me.Tab1.Name = "Tab1"
        '
        'Group1
        '
        Me.Group1.Items.Add(Me.Button1)
        Me.Group1.Items.Add(Me.Button3)
        Me.Group1.Items.Add(Me.Menu1)
        Me.Group1.Label = "官网"
        Me.Group1.Name = "Group1"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.tb1101
        Me.Button1.Label = "独孤九剑"
        Me.Button1.Name = "Button1"
        Me.Button1.ShowImage = True
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.tb1102
        Me.Button3.KeyTip = "A"
        Me.Button3.Label = "官方网站"
        Me.Button3.Name = "Button3"
        Me.Button3.ShowImage = True
        '
        'Menu1
        '
        Me.Menu1.Image = My.Resources.Resources.tb1939
        Me.Menu1.Items.Add(Me.Button24)
        Me.Menu1.Items.Add(Me.Button23)
        Me.Menu1.Items.Add(Me.Button22)
        Me.Menu1.Items.Add(Me.Button25)
        Me.Menu1.Items.Add(Me.Button59)
        Me.Menu1.Items.Add(Me.Button60)
        Me.Menu1.Items.Add(Me.Button61)
        Me.Menu1.Items.Add(Me.Button4)
        Me.Menu1.Label = "财税网站"
        Me.Menu1.Name = "Menu1"
        Me.Menu1.ShowImage = True
        '
        'Button24
        '
        Me.Button24.Image = My.Resources.Resources.tb1939
        Me.Button24.Label = "国家税务局"
        Me.Button24.Name = "Button24"
        Me.Button24.ShowImage = True
        '
        'Button23
        '
        Me.Button23.Image = My.Resources.Resources.tb1939
        Me.Button23.Label = "山西税务局"
        Me.Button23.Name = "Button23"
        Me.Button23.ShowImage = True
        '
        'Button22
        '
        Me.Button22.Image = My.Resources.Resources.tb1939
        Me.Button22.Label = "税收政策库"
        Me.Button22.Name = "Button22"
        Me.Button22.ShowImage = True
        '
        'Button25
        '
        Me.Button25.Image = My.Resources.Resources.tb1939
        Me.Button25.Label = "电子税务局"
        Me.Button25.Name = "Button25"
        Me.Button25.ShowImage = True
        '
        'Button59
        '
        Me.Button59.Image = My.Resources.Resources.tb1939
        Me.Button59.Label = "增值税平台"
        Me.Button59.Name = "Button59"
        Me.Button59.ShowImage = True
        '
        'Button60
        '
        Me.Button60.Image = My.Resources.Resources.tb1939
        Me.Button60.Label = "发票查验网"
        Me.Button60.Name = "Button60"
        Me.Button60.ShowImage = True
        '
        'Button61
        '
        Me.Button61.Image = My.Resources.Resources.tb1939
        Me.Button61.Label = "企业信息网"
        Me.Button61.Name = "Button61"
        Me.Button61.ShowImage = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.tb1939
        Me.Button4.Label = "税屋"
        Me.Button4.Name = "Button4"
        Me.Button4.ShowImage = True
        '
        'Group4
        '
        Me.Group4.Items.Add(Me.Button14)
        Me.Group4.Items.Add(Me.Button15)
        Me.Group4.Items.Add(Me.Button33)
        Me.Group4.Items.Add(Me.Button31)
        Me.Group4.Items.Add(Me.Button32)
        Me.Group4.Items.Add(Me.Button29)
        Me.Group4.Label = "文档跳动"
        Me.Group4.Name = "Group4"
        '
        'Button14
        '
        Me.Button14.Image = My.Resources.Resources.tb2301
        Me.Button14.KeyTip = "Q"
        Me.Button14.Label = "文档顶部"
        Me.Button14.Name = "Button14"
        Me.Button14.ShowImage = True
        '
        'Button15
        '
        Me.Button15.Image = My.Resources.Resources.tb2302
        Me.Button15.KeyTip = "C"
        Me.Button15.Label = "文档底部"
        Me.Button15.Name = "Button15"
        Me.Button15.ShowImage = True
        '
        'Button33
        '
        Me.Button33.Image = My.Resources.Resources.tb1202
        Me.Button33.KeyTip = "F"
        Me.Button33.Label = "段落跳转"
        Me.Button33.Name = "Button33"
        Me.Button33.ShowImage = True
        '
        'Button31
        '
        Me.Button31.Image = My.Resources.Resources.tb1505
        Me.Button31.KeyTip = "R"
        Me.Button31.Label = "添加书签"
        Me.Button31.Name = "Button31"
        Me.Button31.ShowImage = True
        '
        'Button32
        '
        Me.Button32.Image = My.Resources.Resources.tb1302
        Me.Button32.KeyTip = "G"
        Me.Button32.Label = "上一书签"
        Me.Button32.Name = "Button32"
        Me.Button32.ShowImage = True
        '
        'Button29
        '
        Me.Button29.Image = My.Resources.Resources.tb1303
        Me.Button29.KeyTip = "V"
        Me.Button29.Label = "下一书签"
        Me.Button29.Name = "Button29"
        Me.Button29.ShowImage = True
        '
        'Group2
        '
        Me.Group2.Items.Add(Me.Button2)
        Me.Group2.Items.Add(Me.Button5)
        Me.Group2.Items.Add(Me.Button18)
        Me.Group2.Items.Add(Me.Button7)
        Me.Group2.Items.Add(Me.Button34)
        Me.Group2.Items.Add(Me.Button44)
        Me.Group2.Label = "表格"
        Me.Group2.Name = "Group2"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.tb3002
        Me.Button2.Label = "单表三线式"
        Me.Button2.Name = "Button2"
        Me.Button2.ShowImage = True
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.tb3000
        Me.Button5.Label = "全部三线式"
        Me.Button5.Name = "Button5"
        Me.Button5.ShowImage = True
        '
        'Button18
        '
        Me.Button18.Image = My.Resources.Resources.tb3010
        Me.Button18.Label = "表格清段落"
        Me.Button18.Name = "Button18"
        Me.Button18.ShowImage = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.tb3013
        Me.Button7.KeyTip = "T"
        Me.Button7.Label = "插入纵向表格"
        Me.Button7.Name = "Button7"
        Me.Button7.ShowImage = True
        '
        'Button34
        '
        Me.Button34.Image = My.Resources.Resources.tb3012
        Me.Button34.KeyTip = "6"
        Me.Button34.Label = "插入横向表格"
        Me.Button34.Name = "Button34"
        Me.Button34.ShowImage = True
        '
        'Button44
        '
        Me.Button44.Image = My.Resources.Resources.tb1814
        Me.Button44.Label = "首列插入序号"
        Me.Button44.Name = "Button44"
        Me.Button44.ShowImage = True
        '
        'Group9
        '
        Me.Group9.Items.Add(Me.Button30)
        Me.Group9.Items.Add(Me.Button36)
        Me.Group9.Items.Add(Me.Button28)
        Me.Group9.Items.Add(Me.Menu8)
        Me.Group9.Items.Add(Me.Menu9)
        Me.Group9.Items.Add(Me.Menu10)
        Me.Group9.Label = "段落"
        Me.Group9.Name = "Group9"
        '
        'Button30
        '
        Me.Button30.Image = My.Resources.Resources.tb1203
        Me.Button30.Label = "切换首行缩进"
        Me.Button30.Name = "Button30"
        Me.Button30.ShowImage = True
        '
        'Button36
        '
        Me.Button36.Image = My.Resources.Resources.tc1207
        Me.Button36.Label = "删除首尾空格"
        Me.Button36.Name = "Button36"
        Me.Button36.ShowImage = True
        '
        'Button28
        '
        Me.Button28.Image = My.Resources.Resources.tc1208
        Me.Button28.Label = "删除空白段落"
        Me.Button28.Name = "Button28"
        Me.Button28.ShowImage = True
        '
        'Menu8
        '
        Me.Menu8.Image = My.Resources.Resources.tc1100
        Me.Menu8.Items.Add(Me.Button68)
        Me.Menu8.Items.Add(Me.Button69)
        Me.Menu8.Items.Add(Me.Button70)
        Me.Menu8.Label = "插入文本"
        Me.Menu8.Name = "Menu8"
        Me.Menu8.ShowImage = True
        '
        'Button68
        '
        Me.Button68.Image = My.Resources.Resources.tc1100
        Me.Button68.Label = "插入文本到段前"
        Me.Button68.Name = "Button68"
        Me.Button68.ShowImage = True
        '
        'Button69
        '
        Me.Button69.Image = CType(resources.GetObject("Button69.Image"), System.Drawing.Image)
        Me.Button69.Label = "插入文本到段中"
        Me.Button69.Name = "Button69"
        Me.Button69.ShowImage = True
        '
        'Button70
        '
        Me.Button70.Image = CType(resources.GetObject("Button70.Image"), System.Drawing.Image)
        Me.Button70.Label = "插入文本到段后"
        Me.Button70.Name = "Button70"
        Me.Button70.ShowImage = True
        '
        'Menu9
        '
        Me.Menu9.Image = My.Resources.Resources.tb4005
        Me.Menu9.Items.Add(Me.Button62)
        Me.Menu9.Items.Add(Me.Button63)
        Me.Menu9.Items.Add(Me.Button64)
        Me.Menu9.Items.Add(Me.Button65)
        Me.Menu9.Items.Add(Me.Button66)
        Me.Menu9.Items.Add(Me.Button67)
        Me.Menu9.Label = "插入编号"
        Me.Menu9.Name = "Menu9"
        Me.Menu9.ShowImage = True
        '
        'Button62
        '
        Me.Button62.Image = CType(resources.GetObject("Button62.Image"), System.Drawing.Image)
        Me.Button62.Label = "一级编号"
        Me.Button62.Name = "Button62"
        Me.Button62.ShowImage = True
        '
        'Button63
        '
        Me.Button63.Image = CType(resources.GetObject("Button63.Image"), System.Drawing.Image)
        Me.Button63.Label = "二级编号"
        Me.Button63.Name = "Button63"
        Me.Button63.ShowImage = True
        '
        'Button64
        '
        Me.Button64.Image = CType(resources.GetObject("Button64.Image"), System.Drawing.Image)
        Me.Button64.Label = "三级编号"
        Me.Button64.Name = "Button64"
        Me.Button64.ShowImage = True
        '
        'Button65
        '
        Me.Button65.Image = CType(resources.GetObject("Button65.Image"), System.Drawing.Image)
        Me.Button65.Label = "四级编号"
        Me.Button65.Name = "Button65"
        Me.Button65.ShowImage = True
        '
        'Button66
        '
        Me.Button66.Image = CType(resources.GetObject("Button66.Image"), System.Drawing.Image)
        Me.Button66.Label = "五级编号"
        Me.Button66.Name = "Button66"
        Me.Button66.ShowImage = True
        '
        'Button67
        '
        Me.Button67.Image = My.Resources.Resources.tb2309
        Me.Button67.Label = "刷新编号"
        Me.Button67.Name = "Button67"
        Me.Button67.ShowImage = True
        '
        'Menu10
        '
        Me.Menu10.Image = My.Resources.Resources.tc1200
        Me.Menu10.Items.Add(Me.Button71)
        Me.Menu10.Items.Add(Me.Button72)
        Me.Menu10.Items.Add(Me.Button73)
        Me.Menu10.Label = "删除文本"
        Me.Menu10.Name = "Menu10"
        Me.Menu10.ShowImage = True
        '
        'Button71
        '
        Me.Button71.Image = CType(resources.GetObject("Button71.Image"), System.Drawing.Image)
        Me.Button71.Label = "删除段前文本"
        Me.Button71.Name = "Button71"
        Me.Button71.ShowImage = True
        '
        'Button72
        '
        Me.Button72.Image = CType(resources.GetObject("Button72.Image"), System.Drawing.Image)
        Me.Button72.Label = "删除段中文本"
        Me.Button72.Name = "Button72"
        Me.Button72.ShowImage = True
        '
        'Button73
        '
        Me.Button73.Image = CType(resources.GetObject("Button73.Image"), System.Drawing.Image)
        Me.Button73.Label = "删除段后文本"
        Me.Button73.Name = "Button73"
        Me.Button73.ShowImage = True
        '
        'Group7
        '
        Me.Group7.Items.Add(Me.Menu3)
        Me.Group7.Items.Add(Me.Menu2)
        Me.Group7.Items.Add(Me.Menu6)
        Me.Group7.Items.Add(Me.Button43)
        Me.Group7.Items.Add(Me.Menu4)
        Me.Group7.Items.Add(Me.Menu5)
        Me.Group7.Label = "审核说明"
        Me.Group7.Name = "Group7"
        '
        'Menu3
        '
        Me.Menu3.Image = My.Resources.Resources.tb1809
        Me.Menu3.Items.Add(Me.Button27)
        Me.Menu3.Items.Add(Me.Button26)
        Me.Menu3.Items.Add(Me.Button74)
        Me.Menu3.Items.Add(Me.Button17)
        Me.Menu3.Label = "字体格式"
        Me.Menu3.Name = "Menu3"
        Me.Menu3.ShowImage = True
        '
        'Button27
        '
        Me.Button27.Image = My.Resources.Resources.tb1809
        Me.Button27.Label = "仿宋样式"
        Me.Button27.Name = "Button27"
        Me.Button27.ShowImage = True
        '
        'Button26
        '
        Me.Button26.Image = My.Resources.Resources.tb1809
        Me.Button26.Label = "宋体样式"
        Me.Button26.Name = "Button26"
        Me.Button26.ShowImage = True
        '
        'Button74
        '
        Me.Button74.Image = My.Resources.Resources.tb1814
        Me.Button74.Label = "识别级次"
        Me.Button74.Name = "Button74"
        Me.Button74.ShowImage = True
        '
        'Button17
        '
        Me.Button17.Image = My.Resources.Resources.tb2306
        Me.Button17.Label = "加粗表述"
        Me.Button17.Name = "Button17"
        Me.Button17.ShowImage = True
        '
        'Menu2
        '
        Me.Menu2.Image = My.Resources.Resources.tb1903
        Me.Menu2.Items.Add(Me.Button19)
        Me.Menu2.Items.Add(Me.Button21)
        Me.Menu2.Items.Add(Me.Button20)
        Me.Menu2.Label = "数字格式"
        Me.Menu2.Name = "Menu2"
        Me.Menu2.ShowImage = True
        '
        'Button19
        '
        Me.Button19.Image = My.Resources.Resources.tb1504
        Me.Button19.Label = "添加千分符"
        Me.Button19.Name = "Button19"
        Me.Button19.ShowImage = True
        '
        'Button21
        '
        Me.Button21.Image = My.Resources.Resources.tb1504
        Me.Button21.Label = "选择千分符"
        Me.Button21.Name = "Button21"
        Me.Button21.ShowImage = True
        '
        'Button20
        '
        Me.Button20.Image = My.Resources.Resources.tb1504
        Me.Button20.KeyTip = "4"
        Me.Button20.Label = "全部千分符"
        Me.Button20.Name = "Button20"
        Me.Button20.ShowImage = True
        '
        'Menu6
        '
        Me.Menu6.Image = My.Resources.Resources.tb1807
        Me.Menu6.Items.Add(Me.Button47)
        Me.Menu6.Items.Add(Me.Button48)
        Me.Menu6.Label = "日期格式"
        Me.Menu6.Name = "Menu6"
        Me.Menu6.ShowImage = True
        '
        'Button47
        '
        Me.Button47.Image = My.Resources.Resources.tb1807
        Me.Button47.Label = "中文标准日期"
        Me.Button47.Name = "Button47"
        Me.Button47.ShowImage = True
        '
        'Button48
        '
        Me.Button48.Image = My.Resources.Resources.tb1810
        Me.Button48.Label = "中文大写日期"
        Me.Button48.Name = "Button48"
        Me.Button48.ShowImage = True
        '
        'Button43
        '
        Me.Button43.Image = My.Resources.Resources.tb1506
        Me.Button43.KeyTip = "J"
        Me.Button43.Label = "政策文号"
        Me.Button43.Name = "Button43"
        Me.Button43.ShowImage = True
        '
        'Menu4
        '
        Me.Menu4.Image = My.Resources.Resources.tb1904
        Me.Menu4.Items.Add(Me.Button37)
        Me.Menu4.Items.Add(Me.Button38)
        Me.Menu4.Items.Add(Me.Button39)
        Me.Menu4.Items.Add(Me.Button40)
        Me.Menu4.Items.Add(Me.Button41)
        Me.Menu4.Items.Add(Me.Button42)
        Me.Menu4.Label = "页眉页脚"
        Me.Menu4.Name = "Menu4"
        Me.Menu4.ShowImage = True
        '
        'Button37
        '
        Me.Button37.Image = My.Resources.Resources.tb2301
        Me.Button37.Label = "添加页眉"
        Me.Button37.Name = "Button37"
        Me.Button37.ShowImage = True
        '
        'Button38
        '
        Me.Button38.Image = My.Resources.Resources.tc1200
        Me.Button38.Label = "删除页眉"
        Me.Button38.Name = "Button38"
        Me.Button38.ShowImage = True
        '
        'Button39
        '
        Me.Button39.Image = My.Resources.Resources.tb2301
        Me.Button39.Label = "添加页脚"
        Me.Button39.Name = "Button39"
        Me.Button39.ShowImage = True
        '
        'Button40
        '
        Me.Button40.Image = My.Resources.Resources.tc1200
        Me.Button40.Label = "删除页脚"
        Me.Button40.Name = "Button40"
        Me.Button40.ShowImage = True
        '
        'Button41
        '
        Me.Button41.Image = My.Resources.Resources.tb1504
        Me.Button41.Label = "添加页码"
        Me.Button41.Name = "Button41"
        Me.Button41.ShowImage = True
        '
        'Button42
        '
        Me.Button42.Image = My.Resources.Resources.tc1200
        Me.Button42.Label = "删除页码"
        Me.Button42.Name = "Button42"
        Me.Button42.ShowImage = True
        '
        'Menu5
        '
        Me.Menu5.Image = My.Resources.Resources.tb2305
        Me.Menu5.Items.Add(Me.Button6)
        Me.Menu5.Items.Add(Me.Button16)
        Me.Menu5.Label = "审核报告"
        Me.Menu5.Name = "Menu5"
        Me.Menu5.ShowImage = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.tb1202
        Me.Button6.Label = "切换报告"
        Me.Button6.Name = "Button6"
        Me.Button6.ShowImage = True
        '
        'Button16
        '
        Me.Button16.Image = My.Resources.Resources.tb3008
        Me.Button16.KeyTip = "N"
        Me.Button16.Label = "审核说明"
        Me.Button16.Name = "Button16"
        Me.Button16.ShowImage = True
        '
        'Group8
        '
        Me.Group8.Items.Add(Me.Menu7)
        Me.Group8.Items.Add(Me.Button35)
        Me.Group8.Items.Add(Me.Button45)
        Me.Group8.Items.Add(Me.Button46)
        Me.Group8.Items.Add(Me.Button51)
        Me.Group8.Items.Add(Me.Button57)
        Me.Group8.Items.Add(Me.Button49)
        Me.Group8.Items.Add(Me.Button50)
        Me.Group8.Items.Add(Me.Button58)
        Me.Group8.Label = "域"
        Me.Group8.Name = "Group8"
        '
        'Menu7
        '
        Me.Menu7.Image = My.Resources.Resources.tb1814
        Me.Menu7.Items.Add(Me.Button52)
        Me.Menu7.Items.Add(Me.Button53)
        Me.Menu7.Items.Add(Me.Button54)
        Me.Menu7.Items.Add(Me.Button55)
        Me.Menu7.Items.Add(Me.Button56)
        Me.Menu7.Label = "多级编号域"
        Me.Menu7.Name = "Menu7"
        Me.Menu7.ShowImage = True
        '
        'Button52
        '
        Me.Button52.Image = My.Resources.Resources.tb1814
        Me.Button52.Label = "一级编号域"
        Me.Button52.Name = "Button52"
        Me.Button52.ShowImage = True
        '
        'Button53
        '
        Me.Button53.Image = My.Resources.Resources.tb1814
        Me.Button53.Label = "二级编号域"
        Me.Button53.Name = "Button53"
        Me.Button53.ShowImage = True
        '
        'Button54
        '
        Me.Button54.Image = My.Resources.Resources.tb1814
        Me.Button54.Label = "三级编号域"
        Me.Button54.Name = "Button54"
        Me.Button54.ShowImage = True
        '
        'Button55
        '
        Me.Button55.Image = My.Resources.Resources.tb1814
        Me.Button55.Label = "四级编号域"
        Me.Button55.Name = "Button55"
        Me.Button55.ShowImage = True
        '
        'Button56
        '
        Me.Button56.Image = My.Resources.Resources.tb1814
        Me.Button56.Label = "五级编号域"
        Me.Button56.Name = "Button56"
        Me.Button56.ShowImage = True
        '
        'Button35
        '
        Me.Button35.Image = My.Resources.Resources.tb1808
        Me.Button35.KeyTip = "1"
        Me.Button35.Label = "连续编号域"
        Me.Button35.Name = "Button35"
        Me.Button35.ShowImage = True
        Me.Button35.SuperTip = "【F9】:  更新域   |   【Ctrl+F9】:  新建空白域   |   【Shift+F9】:  切换当前域   |   【Alt+F9】:  切换所有域   |   【Ctrl+Shift+F9】:  断开链接域   |   【Ctrl+F11】:  锁定域不更新   |   【Ctrl+Shift+F11】:  解除锁定域"
        '
        'Button45
        '
        Me.Button45.Image = My.Resources.Resources.CacheListData
        Me.Button45.KeyTip = "4"
        Me.Button45.Label = "粘贴链接域"
        Me.Button45.Name = "Button45"
        Me.Button45.ShowImage = True
        Me.Button45.SuperTip = "【F9】:  更新域   |   【Ctrl+F9】:  新建空白域   |   【Shift+F9】:  切换当前域   |   【Alt+F9】:  切换所有域   |   【Ctrl+Shift+F9】:  断开链接域   |   【Ctrl+F11】:  锁定域不更新   |   【Ctrl+Shift+F11】:  解除锁定域"
        '
        'Button46
        '
        Me.Button46.Image = My.Resources.Resources.tb1937
        Me.Button46.KeyTip = "5"
        Me.Button46.Label = "更新所有域"
        Me.Button46.Name = "Button46"
        Me.Button46.ShowImage = True
        Me.Button46.SuperTip = "【F9】:  更新域   |   【Ctrl+F9】:  新建空白域   |   【Shift+F9】:  切换当前域   |   【Alt+F9】:  切换所有域   |   【Ctrl+Shift+F9】:  断开链接域   |   【Ctrl+F11】:  锁定域不更新   |   【Ctrl+Shift+F11】:  解除锁定域"
        '
        'Button51
        '
        Me.Button51.Image = My.Resources.Resources.tb1912
        Me.Button51.Label = "断开链接域"
        Me.Button51.Name = "Button51"
        Me.Button51.ShowImage = True
        '
        'Button57
        '
        Me.Button57.Image = My.Resources.Resources.tc1203
        Me.Button57.Label = "删除所有域"
        Me.Button57.Name = "Button57"
        Me.Button57.ShowImage = True
        '
        'Button49
        '
        Me.Button49.Image = My.Resources.Resources.CreateFormBlankForm
        Me.Button49.Label = "列出链接域"
        Me.Button49.Name = "Button49"
        Me.Button49.ShowImage = True
        '
        'Button50
        '
        Me.Button50.Image = My.Resources.Resources.tb1301
        Me.Button50.Label = "替换链接域"
        Me.Button50.Name = "Button50"
        Me.Button50.ShowImage = True
        Me.Button50.SuperTip = "文件可以无限替换，单元格或标签只能替换一次"
        '
        'Button58
        '
        Me.Button58.Image = My.Resources.Resources.tb1101
        Me.Button58.Label = "域的快捷键"
        Me.Button58.Name = "Button58"
        Me.Button58.ShowImage = True
        '
        'Group3
        '
        Me.Group3.Items.Add(Me.Button8)
        Me.Group3.Items.Add(Me.Button9)
        Me.Group3.Items.Add(Me.Button11)
        Me.Group3.Items.Add(Me.Button10)
        Me.Group3.Items.Add(Me.Button12)
        Me.Group3.Items.Add(Me.Button13)
        Me.Group3.Label = "保存关闭"
        Me.Group3.Name = "Group3"
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.tb1801
        Me.Button8.KeyTip = "S"
        Me.Button8.Label = "保存所有文档"
        Me.Button8.Name = "Button8"
        Me.Button8.ShowImage = True
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.tb1802
        Me.Button9.KeyTip = "D"
        Me.Button9.Label = "关闭所有文档"
        Me.Button9.Name = "Button9"
        Me.Button9.ShowImage = True
        '
        'Button11
        '
        Me.Button11.Image = My.Resources.Resources.tb1802
        Me.Button11.Label = "全部保存关闭"
        Me.Button11.Name = "Button11"
        Me.Button11.ShowImage = True
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.tb1801
        Me.Button10.Label = "保存其他文档"
        Me.Button10.Name = "Button10"
        Me.Button10.ShowImage = True
        '
        'Button12
        '
        Me.Button12.Image = My.Resources.Resources.tb1802
        Me.Button12.Label = "关闭其他文档"
        Me.Button12.Name = "Button12"
        Me.Button12.ShowImage = True
        '
        'Button13
        '
        Me.Button13.Image = My.Resources.Resources.tb1802
        Me.Button13.Label = "保存关闭其他"
        Me.Button13.Name = "Button13"
        Me.Button13.ShowImage = True
        '
        'Ribbon1
        '
        Me.Name = "Ribbon1"
        Me.RibbonType = "Microsoft.Word.Document"
        Me.Tabs.Add(Me.Tab1)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.Group1.ResumeLayout(False)
        Me.Group1.PerformLayout()
        Me.Group4.ResumeLayout(False)
        Me.Group4.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        Me.Group9.ResumeLayout(False)
        Me.Group9.PerformLayout()
        Me.Group7.ResumeLayout(False)
        Me.Group7.PerformLayout()
        Me.Group8.ResumeLayout(False)
        Me.Group8.PerformLayout()
        Me.Group3.ResumeLayout(False)
        Me.Group3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents Group1 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group3 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group4 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group7 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group8 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Group9 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Menu1 As Microsoft.Office.Tools.Ribbon.RibbonMenu
    Friend WithEvents Menu2 As Microsoft.Office.Tools.Ribbon.RibbonMenu
    Friend WithEvents Button1 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button6 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button7 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button8 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button9 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button10 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button11 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button12 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button13 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button14 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button15 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button16 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button17 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button18 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button19 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button20 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button21 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button22 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button23 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button24 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button25 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button26 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button27 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button28 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button29 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button30 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button31 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button32 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button33 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button34 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button35 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
