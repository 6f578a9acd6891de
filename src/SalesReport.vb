Partial Public NotInheritable Class SalesReport
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " ActiveReport Designer generated code "

    ''' <summary> 
    ''' Required method for ActiveReport Designer support 
    ''' - do not modify the contents of this method with the code editor 
    ''' </summary> 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesReport))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.Shape1 = New DataDynamics.ActiveReports.Shape()
        Me.Shape2 = New DataDynamics.ActiveReports.Shape()
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.Label10 = New DataDynamics.ActiveReports.Label()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.Label12 = New DataDynamics.ActiveReports.Label()
        Me.Label13 = New DataDynamics.ActiveReports.Label()
        Me.Label14 = New DataDynamics.ActiveReports.Label()
        Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
        Me.CrossSectionLine1 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine2 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine3 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine4 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.TextBox12 = New DataDynamics.ActiveReports.TextBox()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.TextBox13 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox14 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox15 = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.Label15 = New DataDynamics.ActiveReports.Label()
        Me.TextBox16 = New DataDynamics.ActiveReports.TextBox()
        Me.Line4 = New DataDynamics.ActiveReports.Line()
        Me.Label16 = New DataDynamics.ActiveReports.Label()
        Me.Picture1 = New DataDynamics.ActiveReports.Picture()
        Me.Label17 = New DataDynamics.ActiveReports.Label()
        Me.Label18 = New DataDynamics.ActiveReports.Label()
        Me.Label19 = New DataDynamics.ActiveReports.Label()
        Me.Label20 = New DataDynamics.ActiveReports.Label()
        Me.Label21 = New DataDynamics.ActiveReports.Label()
        Me.Line5 = New DataDynamics.ActiveReports.Line()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Shape1, Me.Shape2, Me.TextBox6, Me.Label6, Me.Label7, Me.TextBox7, Me.Label8, Me.TextBox8, Me.TextBox9, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.CrossSectionBox1, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.Line1, Me.TextBox10})
        Me.PageHeader.Height = IntConstantProvider.GetSingle(11856)
        Me.PageHeader.Name = ResourceStrings.GetString(24383)
        '
        'TextBox1
        '
        Me.TextBox1.Height = IntConstantProvider.GetSingle(11860)
        Me.TextBox1.Left = IntConstantProvider.GetSingle(11864)
        Me.TextBox1.MultiLine = IntConstantProvider.GetInt32(11868) <> 0
        Me.TextBox1.Name = ResourceStrings.GetString(20877)
        Me.TextBox1.Style = ResourceStrings.GetString(24406)
        Me.TextBox1.Text = ResourceStrings.GetString(20877)
        Me.TextBox1.Top = IntConstantProvider.GetSingle(11872)
        Me.TextBox1.Width = IntConstantProvider.GetSingle(11876)
        '
        'TextBox2
        '
        Me.TextBox2.Height = IntConstantProvider.GetSingle(11880)
        Me.TextBox2.Left = IntConstantProvider.GetSingle(11884)
        Me.TextBox2.Name = ResourceStrings.GetString(24672)
        Me.TextBox2.Style = ResourceStrings.GetString(24703)
        Me.TextBox2.Text = ResourceStrings.GetString(2082)
        Me.TextBox2.Top = IntConstantProvider.GetSingle(11888)
        Me.TextBox2.Width = IntConstantProvider.GetSingle(11892)
        '
        'TextBox3
        '
        Me.TextBox3.Height = IntConstantProvider.GetSingle(11896)
        Me.TextBox3.Left = IntConstantProvider.GetSingle(11900)
        Me.TextBox3.MultiLine = IntConstantProvider.GetInt32(11904) <> 0
        Me.TextBox3.Name = ResourceStrings.GetString(20737)
        Me.TextBox3.Style = ResourceStrings.GetString(24931)
        Me.TextBox3.Text = ResourceStrings.GetString(20737)
        Me.TextBox3.Top = IntConstantProvider.GetSingle(11908)
        Me.TextBox3.Width = IntConstantProvider.GetSingle(11912)
        '
        'TextBox4
        '
        Me.TextBox4.Height = IntConstantProvider.GetSingle(11916)
        Me.TextBox4.Left = IntConstantProvider.GetSingle(11920)
        Me.TextBox4.Name = ResourceStrings.GetString(20699)
        Me.TextBox4.Style = ResourceStrings.GetString(24703)
        Me.TextBox4.Text = ResourceStrings.GetString(25235)
        Me.TextBox4.Top = IntConstantProvider.GetSingle(11924)
        Me.TextBox4.Width = IntConstantProvider.GetSingle(11928)
        '
        'TextBox5
        '
        Me.TextBox5.Height = IntConstantProvider.GetSingle(11932)
        Me.TextBox5.Left = IntConstantProvider.GetSingle(11936)
        Me.TextBox5.Name = ResourceStrings.GetString(20682)
        Me.TextBox5.Style = ResourceStrings.GetString(25254)
        Me.TextBox5.Text = ResourceStrings.GetString(25520)
        Me.TextBox5.Top = IntConstantProvider.GetSingle(11940)
        Me.TextBox5.Width = IntConstantProvider.GetSingle(11944)
        '
        'Label1
        '
        Me.Label1.Height = IntConstantProvider.GetSingle(11948)
        Me.Label1.HyperLink = ConfigText.Text
        Me.Label1.Left = IntConstantProvider.GetSingle(11952)
        Me.Label1.Name = ResourceStrings.GetString(25567)
        Me.Label1.Style = ResourceStrings.GetString(25582)
        Me.Label1.Text = ResourceStrings.GetString(25804)
        Me.Label1.Top = IntConstantProvider.GetSingle(11956)
        Me.Label1.Width = IntConstantProvider.GetSingle(11960)
        '
        'Label2
        '
        Me.Label2.Height = IntConstantProvider.GetSingle(11964)
        Me.Label2.HyperLink = ConfigText.Text
        Me.Label2.Left = IntConstantProvider.GetSingle(11968)
        Me.Label2.Name = ResourceStrings.GetString(10401)
        Me.Label2.Style = ResourceStrings.GetString(25582)
        Me.Label2.Text = ResourceStrings.GetString(25835)
        Me.Label2.Top = IntConstantProvider.GetSingle(11972)
        Me.Label2.Width = IntConstantProvider.GetSingle(11976)
        '
        'Label3
        '
        Me.Label3.Height = IntConstantProvider.GetSingle(11980)
        Me.Label3.HyperLink = ConfigText.Text
        Me.Label3.Left = IntConstantProvider.GetSingle(11984)
        Me.Label3.Name = ResourceStrings.GetString(2626)
        Me.Label3.Style = ResourceStrings.GetString(25582)
        Me.Label3.Text = ResourceStrings.GetString(2339)
        Me.Label3.Top = IntConstantProvider.GetSingle(11988)
        Me.Label3.Width = IntConstantProvider.GetSingle(11992)
        '
        'Label4
        '
        Me.Label4.Height = IntConstantProvider.GetSingle(11996)
        Me.Label4.HyperLink = ConfigText.Text
        Me.Label4.Left = IntConstantProvider.GetSingle(12000)
        Me.Label4.Name = ResourceStrings.GetString(1858)
        Me.Label4.Style = ResourceStrings.GetString(25856)
        Me.Label4.Text = ResourceStrings.GetString(26076)
        Me.Label4.Top = IntConstantProvider.GetSingle(12004)
        Me.Label4.Width = IntConstantProvider.GetSingle(12008)
        '
        'Label5
        '
        Me.Label5.Height = IntConstantProvider.GetSingle(12012)
        Me.Label5.HyperLink = ConfigText.Text
        Me.Label5.Left = IntConstantProvider.GetSingle(12016)
        Me.Label5.Name = ResourceStrings.GetString(2276)
        Me.Label5.Style = ResourceStrings.GetString(26097)
        Me.Label5.Text = ResourceStrings.GetString(26321)
        Me.Label5.Top = IntConstantProvider.GetSingle(12020)
        Me.Label5.Width = IntConstantProvider.GetSingle(12024)
        '
        'Shape1
        '
        Me.Shape1.Height = IntConstantProvider.GetSingle(12028)
        Me.Shape1.Left = IntConstantProvider.GetSingle(12032)
        Me.Shape1.Name = ResourceStrings.GetString(26332)
        Me.Shape1.RoundingRadius = IntConstantProvider.GetSingle(12036)
        Me.Shape1.Style = CType(IntConstantProvider.GetInt32(12040), DataDynamics.ActiveReports.ShapeType)
        Me.Shape1.Top = IntConstantProvider.GetSingle(12044)
        Me.Shape1.Width = IntConstantProvider.GetSingle(12048)
        '
        'Shape2
        '
        Me.Shape2.Height = IntConstantProvider.GetSingle(12052)
        Me.Shape2.Left = IntConstantProvider.GetSingle(12056)
        Me.Shape2.Name = ResourceStrings.GetString(26345)
        Me.Shape2.RoundingRadius = IntConstantProvider.GetSingle(12060)
        Me.Shape2.Style = CType(IntConstantProvider.GetInt32(12064), DataDynamics.ActiveReports.ShapeType)
        Me.Shape2.Top = IntConstantProvider.GetSingle(12068)
        Me.Shape2.Width = IntConstantProvider.GetSingle(12072)
        '
        'TextBox6
        '
        Me.TextBox6.Height = IntConstantProvider.GetSingle(12076)
        Me.TextBox6.Left = IntConstantProvider.GetSingle(12080)
        Me.TextBox6.MultiLine = IntConstantProvider.GetInt32(12084) <> 0
        Me.TextBox6.Name = ResourceStrings.GetString(26358)
        Me.TextBox6.Style = ResourceStrings.GetString(26375)
        Me.TextBox6.Text = ResourceStrings.GetString(26358)
        Me.TextBox6.Top = IntConstantProvider.GetSingle(12088)
        Me.TextBox6.Width = IntConstantProvider.GetSingle(12092)
        '
        'Label6
        '
        Me.Label6.Height = IntConstantProvider.GetSingle(12096)
        Me.Label6.HyperLink = ConfigText.Text
        Me.Label6.Left = IntConstantProvider.GetSingle(12100)
        Me.Label6.Name = ResourceStrings.GetString(26601)
        Me.Label6.Style = ResourceStrings.GetString(26375)
        Me.Label6.Text = ResourceStrings.GetString(2445)
        Me.Label6.Top = IntConstantProvider.GetSingle(12104)
        Me.Label6.Width = IntConstantProvider.GetSingle(12108)
        '
        'Label7
        '
        Me.Label7.Height = IntConstantProvider.GetSingle(12112)
        Me.Label7.HyperLink = ConfigText.Text
        Me.Label7.Left = IntConstantProvider.GetSingle(12116)
        Me.Label7.MultiLine = IntConstantProvider.GetInt32(12120) <> 0
        Me.Label7.Name = ResourceStrings.GetString(26616)
        Me.Label7.Style = ResourceStrings.GetString(26375)
        Me.Label7.Text = ResourceStrings.GetString(8373)
        Me.Label7.Top = IntConstantProvider.GetSingle(12124)
        Me.Label7.Width = IntConstantProvider.GetSingle(12128)
        '
        'TextBox7
        '
        Me.TextBox7.Height = IntConstantProvider.GetSingle(12132)
        Me.TextBox7.Left = IntConstantProvider.GetSingle(12136)
        Me.TextBox7.MultiLine = IntConstantProvider.GetInt32(12140) <> 0
        Me.TextBox7.Name = ResourceStrings.GetString(2082)
        Me.TextBox7.Style = ResourceStrings.GetString(26375)
        Me.TextBox7.Text = ResourceStrings.GetString(2082)
        Me.TextBox7.Top = IntConstantProvider.GetSingle(12144)
        Me.TextBox7.Width = IntConstantProvider.GetSingle(12148)
        '
        'Label8
        '
        Me.Label8.Height = IntConstantProvider.GetSingle(12152)
        Me.Label8.HyperLink = ConfigText.Text
        Me.Label8.Left = IntConstantProvider.GetSingle(12156)
        Me.Label8.Name = ResourceStrings.GetString(26631)
        Me.Label8.Style = ResourceStrings.GetString(26375)
        Me.Label8.Text = ResourceStrings.GetString(2473)
        Me.Label8.Top = IntConstantProvider.GetSingle(12160)
        Me.Label8.Width = IntConstantProvider.GetSingle(12164)
        '
        'TextBox8
        '
        Me.TextBox8.Height = IntConstantProvider.GetSingle(12168)
        Me.TextBox8.Left = IntConstantProvider.GetSingle(12172)
        Me.TextBox8.MultiLine = IntConstantProvider.GetInt32(12176) <> 0
        Me.TextBox8.Name = ResourceStrings.GetString(26646)
        Me.TextBox8.Style = ResourceStrings.GetString(26375)
        Me.TextBox8.Text = ResourceStrings.GetString(26646)
        Me.TextBox8.Top = IntConstantProvider.GetSingle(12180)
        Me.TextBox8.Width = IntConstantProvider.GetSingle(12184)
        '
        'TextBox9
        '
        Me.TextBox9.Height = IntConstantProvider.GetSingle(12188)
        Me.TextBox9.Left = IntConstantProvider.GetSingle(12192)
        Me.TextBox9.MultiLine = IntConstantProvider.GetInt32(12196) <> 0
        Me.TextBox9.Name = ResourceStrings.GetString(26661)
        Me.TextBox9.Style = ResourceStrings.GetString(26375)
        Me.TextBox9.Text = ResourceStrings.GetString(26661)
        Me.TextBox9.Top = IntConstantProvider.GetSingle(12200)
        Me.TextBox9.Width = IntConstantProvider.GetSingle(12204)
        '
        'Label9
        '
        Me.Label9.Height = IntConstantProvider.GetSingle(12208)
        Me.Label9.HyperLink = ConfigText.Text
        Me.Label9.Left = IntConstantProvider.GetSingle(12212)
        Me.Label9.MultiLine = IntConstantProvider.GetInt32(12216) <> 0
        Me.Label9.Name = ResourceStrings.GetString(2460)
        Me.Label9.Style = ResourceStrings.GetString(26375)
        Me.Label9.Text = ResourceStrings.GetString(26690)
        Me.Label9.Top = IntConstantProvider.GetSingle(12220)
        Me.Label9.Width = IntConstantProvider.GetSingle(12224)
        '
        'Label10
        '
        Me.Label10.Height = IntConstantProvider.GetSingle(12228)
        Me.Label10.HyperLink = ConfigText.Text
        Me.Label10.Left = IntConstantProvider.GetSingle(12232)
        Me.Label10.Name = ResourceStrings.GetString(2238)
        Me.Label10.Style = ResourceStrings.GetString(26715)
        Me.Label10.Text = ResourceStrings.GetString(26939)
        Me.Label10.Top = IntConstantProvider.GetSingle(12236)
        Me.Label10.Width = IntConstantProvider.GetSingle(12240)
        '
        'Label11
        '
        Me.Label11.Height = IntConstantProvider.GetSingle(12244)
        Me.Label11.HyperLink = ConfigText.Text
        Me.Label11.Left = IntConstantProvider.GetSingle(12248)
        Me.Label11.Name = ResourceStrings.GetString(20605)
        Me.Label11.Style = ResourceStrings.GetString(26950)
        Me.Label11.Text = ResourceStrings.GetString(27172)
        Me.Label11.Top = IntConstantProvider.GetSingle(12252)
        Me.Label11.Width = IntConstantProvider.GetSingle(12256)
        '
        'Label12
        '
        Me.Label12.Height = IntConstantProvider.GetSingle(12260)
        Me.Label12.HyperLink = ConfigText.Text
        Me.Label12.Left = IntConstantProvider.GetSingle(12264)
        Me.Label12.Name = ResourceStrings.GetString(27189)
        Me.Label12.Style = ResourceStrings.GetString(26950)
        Me.Label12.Text = ResourceStrings.GetString(27204)
        Me.Label12.Top = IntConstantProvider.GetSingle(12268)
        Me.Label12.Width = IntConstantProvider.GetSingle(12272)
        '
        'Label13
        '
        Me.Label13.Height = IntConstantProvider.GetSingle(12276)
        Me.Label13.HyperLink = ConfigText.Text
        Me.Label13.Left = IntConstantProvider.GetSingle(12280)
        Me.Label13.Name = ResourceStrings.GetString(1735)
        Me.Label13.Style = ResourceStrings.GetString(27225)
        Me.Label13.Text = ResourceStrings.GetString(27445)
        Me.Label13.Top = IntConstantProvider.GetSingle(12284)
        Me.Label13.Width = IntConstantProvider.GetSingle(12288)
        '
        'Label14
        '
        Me.Label14.Height = IntConstantProvider.GetSingle(12292)
        Me.Label14.HyperLink = ConfigText.Text
        Me.Label14.Left = IntConstantProvider.GetSingle(12296)
        Me.Label14.Name = ResourceStrings.GetString(27468)
        Me.Label14.Style = ResourceStrings.GetString(26950)
        Me.Label14.Text = ResourceStrings.GetString(27483)
        Me.Label14.Top = IntConstantProvider.GetSingle(12300)
        Me.Label14.Width = IntConstantProvider.GetSingle(12304)
        '
        'CrossSectionBox1
        '
        Me.CrossSectionBox1.Bottom = IntConstantProvider.GetSingle(12308)
        Me.CrossSectionBox1.Left = IntConstantProvider.GetSingle(12312)
        Me.CrossSectionBox1.LineWeight = IntConstantProvider.GetSingle(12316)
        Me.CrossSectionBox1.Name = ResourceStrings.GetString(27496)
        Me.CrossSectionBox1.Radius = IntConstantProvider.GetInt32(12320)
        Me.CrossSectionBox1.Right = IntConstantProvider.GetSingle(12324)
        Me.CrossSectionBox1.Top = IntConstantProvider.GetSingle(12328)
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = IntConstantProvider.GetSingle(12332)
        Me.CrossSectionLine1.Left = IntConstantProvider.GetSingle(12336)
        Me.CrossSectionLine1.LineWeight = IntConstantProvider.GetSingle(12340)
        Me.CrossSectionLine1.Name = ResourceStrings.GetString(27529)
        Me.CrossSectionLine1.Top = IntConstantProvider.GetSingle(12344)
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = IntConstantProvider.GetSingle(12348)
        Me.CrossSectionLine2.Left = IntConstantProvider.GetSingle(12352)
        Me.CrossSectionLine2.LineWeight = IntConstantProvider.GetSingle(12356)
        Me.CrossSectionLine2.Name = ResourceStrings.GetString(27564)
        Me.CrossSectionLine2.Top = IntConstantProvider.GetSingle(12360)
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = IntConstantProvider.GetSingle(12364)
        Me.CrossSectionLine3.Left = IntConstantProvider.GetSingle(12368)
        Me.CrossSectionLine3.LineWeight = IntConstantProvider.GetSingle(12372)
        Me.CrossSectionLine3.Name = ResourceStrings.GetString(27599)
        Me.CrossSectionLine3.Top = IntConstantProvider.GetSingle(12376)
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = IntConstantProvider.GetSingle(12380)
        Me.CrossSectionLine4.Left = IntConstantProvider.GetSingle(12384)
        Me.CrossSectionLine4.LineWeight = IntConstantProvider.GetSingle(12388)
        Me.CrossSectionLine4.Name = ResourceStrings.GetString(27634)
        Me.CrossSectionLine4.Top = IntConstantProvider.GetSingle(12392)
        '
        'Line1
        '
        Me.Line1.Height = IntConstantProvider.GetSingle(12396)
        Me.Line1.Left = IntConstantProvider.GetSingle(12400)
        Me.Line1.LineWeight = IntConstantProvider.GetSingle(12404)
        Me.Line1.Name = ResourceStrings.GetString(27669)
        Me.Line1.Top = IntConstantProvider.GetSingle(12408)
        Me.Line1.Width = IntConstantProvider.GetSingle(12412)
        Me.Line1.X1 = IntConstantProvider.GetSingle(12416)
        Me.Line1.X2 = IntConstantProvider.GetSingle(12420)
        Me.Line1.Y1 = IntConstantProvider.GetSingle(12424)
        Me.Line1.Y2 = IntConstantProvider.GetSingle(12428)
        '
        'TextBox10
        '
        Me.TextBox10.Height = IntConstantProvider.GetSingle(12432)
        Me.TextBox10.Left = IntConstantProvider.GetSingle(12436)
        Me.TextBox10.MultiLine = IntConstantProvider.GetInt32(12440) <> 0
        Me.TextBox10.Name = ResourceStrings.GetString(27680)
        Me.TextBox10.Style = ResourceStrings.GetString(27701)
        Me.TextBox10.Top = IntConstantProvider.GetSingle(12444)
        Me.TextBox10.Width = IntConstantProvider.GetSingle(12448)
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = IntConstantProvider.GetSingle(12452)
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox11, Me.Line2, Me.TextBox12, Me.Line3, Me.TextBox13, Me.TextBox14, Me.TextBox15})
        Me.Detail.Height = IntConstantProvider.GetSingle(12488)
        Me.Detail.Name = ResourceStrings.GetString(27967)
        '
        'TextBox11
        '
        Me.TextBox11.CanGrow = IntConstantProvider.GetInt32(12492) <> 0
        Me.TextBox11.CanShrink = IntConstantProvider.GetInt32(12496) <> 0
        Me.TextBox11.Height = IntConstantProvider.GetSingle(12500)
        Me.TextBox11.Left = IntConstantProvider.GetSingle(12504)
        Me.TextBox11.Name = ResourceStrings.GetString(27982)
        Me.TextBox11.Style = ResourceStrings.GetString(25582)
        Me.TextBox11.Text = ResourceStrings.GetString(27982)
        Me.TextBox11.Top = IntConstantProvider.GetSingle(12508)
        Me.TextBox11.Width = IntConstantProvider.GetSingle(12512)
        '
        'Line2
        '
        Me.Line2.Height = IntConstantProvider.GetSingle(12516)
        Me.Line2.Left = IntConstantProvider.GetSingle(12520)
        Me.Line2.LineWeight = IntConstantProvider.GetSingle(12524)
        Me.Line2.Name = ResourceStrings.GetString(28007)
        Me.Line2.Top = IntConstantProvider.GetSingle(12528)
        Me.Line2.Width = IntConstantProvider.GetSingle(12532)
        Me.Line2.X1 = IntConstantProvider.GetSingle(12536)
        Me.Line2.X2 = IntConstantProvider.GetSingle(12540)
        Me.Line2.Y1 = IntConstantProvider.GetSingle(12544)
        Me.Line2.Y2 = IntConstantProvider.GetSingle(12548)
        '
        'TextBox12
        '
        Me.TextBox12.CanGrow = IntConstantProvider.GetInt32(12552) <> 0
        Me.TextBox12.CanShrink = IntConstantProvider.GetInt32(12556) <> 0
        Me.TextBox12.Height = IntConstantProvider.GetSingle(12560)
        Me.TextBox12.Left = IntConstantProvider.GetSingle(12564)
        Me.TextBox12.Name = ResourceStrings.GetString(28018)
        Me.TextBox12.Style = ResourceStrings.GetString(25856)
        Me.TextBox12.Text = ResourceStrings.GetString(28018)
        Me.TextBox12.Top = IntConstantProvider.GetSingle(12568)
        Me.TextBox12.Width = IntConstantProvider.GetSingle(12572)
        '
        'Line3
        '
        Me.Line3.Height = IntConstantProvider.GetSingle(12576)
        Me.Line3.Left = IntConstantProvider.GetSingle(12580)
        Me.Line3.LineWeight = IntConstantProvider.GetSingle(12584)
        Me.Line3.Name = ResourceStrings.GetString(28033)
        Me.Line3.Top = IntConstantProvider.GetSingle(12588)
        Me.Line3.Width = IntConstantProvider.GetSingle(12592)
        Me.Line3.X1 = IntConstantProvider.GetSingle(12596)
        Me.Line3.X2 = IntConstantProvider.GetSingle(12600)
        Me.Line3.Y1 = IntConstantProvider.GetSingle(12604)
        Me.Line3.Y2 = IntConstantProvider.GetSingle(12608)
        '
        'TextBox13
        '
        Me.TextBox13.CanGrow = IntConstantProvider.GetInt32(12612) <> 0
        Me.TextBox13.CanShrink = IntConstantProvider.GetInt32(12616) <> 0
        Me.TextBox13.Height = IntConstantProvider.GetSingle(12620)
        Me.TextBox13.Left = IntConstantProvider.GetSingle(12624)
        Me.TextBox13.Name = ResourceStrings.GetString(28044)
        Me.TextBox13.Style = ResourceStrings.GetString(25582)
        Me.TextBox13.Text = ResourceStrings.GetString(28044)
        Me.TextBox13.Top = IntConstantProvider.GetSingle(12628)
        Me.TextBox13.Width = IntConstantProvider.GetSingle(12632)
        '
        'TextBox14
        '
        Me.TextBox14.CanGrow = IntConstantProvider.GetInt32(12636) <> 0
        Me.TextBox14.CanShrink = IntConstantProvider.GetInt32(12640) <> 0
        Me.TextBox14.Height = IntConstantProvider.GetSingle(12644)
        Me.TextBox14.Left = IntConstantProvider.GetSingle(12648)
        Me.TextBox14.MultiLine = IntConstantProvider.GetInt32(12652) <> 0
        Me.TextBox14.Name = ResourceStrings.GetString(28057)
        Me.TextBox14.Style = ResourceStrings.GetString(28072)
        Me.TextBox14.Text = ResourceStrings.GetString(28057)
        Me.TextBox14.Top = IntConstantProvider.GetSingle(12656)
        Me.TextBox14.Width = IntConstantProvider.GetSingle(12660)
        '
        'TextBox15
        '
        Me.TextBox15.CanGrow = IntConstantProvider.GetInt32(12664) <> 0
        Me.TextBox15.CanShrink = IntConstantProvider.GetInt32(12668) <> 0
        Me.TextBox15.Height = IntConstantProvider.GetSingle(12672)
        Me.TextBox15.Left = IntConstantProvider.GetSingle(12676)
        Me.TextBox15.Name = ResourceStrings.GetString(1986)
        Me.TextBox15.Style = ResourceStrings.GetString(25582)
        Me.TextBox15.Text = ResourceStrings.GetString(1986)
        Me.TextBox15.Top = IntConstantProvider.GetSingle(12680)
        Me.TextBox15.Width = IntConstantProvider.GetSingle(12684)
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label15, Me.TextBox16, Me.Line4, Me.Label16, Me.Picture1, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Line5})
        Me.PageFooter.Height = IntConstantProvider.GetSingle(12736)
        Me.PageFooter.Name = ResourceStrings.GetString(28338)
        '
        'Label15
        '
        Me.Label15.Height = IntConstantProvider.GetSingle(12740)
        Me.Label15.HyperLink = ConfigText.Text
        Me.Label15.Left = IntConstantProvider.GetSingle(12744)
        Me.Label15.Name = ResourceStrings.GetString(28361)
        Me.Label15.Style = ResourceStrings.GetString(28376)
        Me.Label15.Text = ResourceStrings.GetString(1871)
        Me.Label15.Top = IntConstantProvider.GetSingle(12748)
        Me.Label15.Width = IntConstantProvider.GetSingle(12752)
        '
        'TextBox16
        '
        Me.TextBox16.CanGrow = IntConstantProvider.GetInt32(12756) <> 0
        Me.TextBox16.Height = IntConstantProvider.GetSingle(12760)
        Me.TextBox16.Left = IntConstantProvider.GetSingle(12764)
        Me.TextBox16.MultiLine = IntConstantProvider.GetInt32(12768) <> 0
        Me.TextBox16.Name = ResourceStrings.GetString(28598)
        Me.TextBox16.Style = ResourceStrings.GetString(28625)
        Me.TextBox16.Text = ResourceStrings.GetString(28598)
        Me.TextBox16.Top = IntConstantProvider.GetSingle(12772)
        Me.TextBox16.Width = IntConstantProvider.GetSingle(12776)
        '
        'Line4
        '
        Me.Line4.Height = IntConstantProvider.GetSingle(12780)
        Me.Line4.Left = IntConstantProvider.GetSingle(12784)
        Me.Line4.LineWeight = IntConstantProvider.GetSingle(12788)
        Me.Line4.Name = ResourceStrings.GetString(28929)
        Me.Line4.Top = IntConstantProvider.GetSingle(12792)
        Me.Line4.Width = IntConstantProvider.GetSingle(12796)
        Me.Line4.X1 = IntConstantProvider.GetSingle(12800)
        Me.Line4.X2 = IntConstantProvider.GetSingle(12804)
        Me.Line4.Y1 = IntConstantProvider.GetSingle(12808)
        Me.Line4.Y2 = IntConstantProvider.GetSingle(12812)
        '
        'Label16
        '
        Me.Label16.Height = IntConstantProvider.GetSingle(12816)
        Me.Label16.HyperLink = ConfigText.Text
        Me.Label16.Left = IntConstantProvider.GetSingle(12820)
        Me.Label16.Name = ResourceStrings.GetString(28940)
        Me.Label16.Style = ResourceStrings.GetString(28969)
        Me.Label16.Text = ResourceStrings.GetString(29259)
        Me.Label16.Top = IntConstantProvider.GetSingle(12824)
        Me.Label16.Width = IntConstantProvider.GetSingle(12828)
        '
        'Picture1
        '
        Me.Picture1.Height = IntConstantProvider.GetSingle(12832)
        Me.Picture1.ImageData = CType(resources.GetObject(ResourceStrings.GetString(29304)), System.IO.Stream)
        Me.Picture1.Left = IntConstantProvider.GetSingle(12836)
        Me.Picture1.Name = ResourceStrings.GetString(21112)
        Me.Picture1.SizeMode = CType(IntConstantProvider.GetInt32(12840), DataDynamics.ActiveReports.SizeModes)
        Me.Picture1.Top = IntConstantProvider.GetSingle(12844)
        Me.Picture1.Width = IntConstantProvider.GetSingle(12848)
        '
        'Label17
        '
        Me.Label17.Height = IntConstantProvider.GetSingle(12852)
        Me.Label17.HyperLink = ConfigText.Text
        Me.Label17.Left = IntConstantProvider.GetSingle(12856)
        Me.Label17.Name = ResourceStrings.GetString(29343)
        Me.Label17.Style = ResourceStrings.GetString(29364)
        Me.Label17.Text = ResourceStrings.GetString(29343)
        Me.Label17.Top = IntConstantProvider.GetSingle(12860)
        Me.Label17.Width = IntConstantProvider.GetSingle(12864)
        '
        'Label18
        '
        Me.Label18.Height = IntConstantProvider.GetSingle(12868)
        Me.Label18.HyperLink = ConfigText.Text
        Me.Label18.Left = IntConstantProvider.GetSingle(12872)
        Me.Label18.MultiLine = IntConstantProvider.GetInt32(12876) <> 0
        Me.Label18.Name = ResourceStrings.GetString(29580)
        Me.Label18.Style = ResourceStrings.GetString(29601)
        Me.Label18.Text = ResourceStrings.GetString(29580)
        Me.Label18.Top = IntConstantProvider.GetSingle(12880)
        Me.Label18.Width = IntConstantProvider.GetSingle(12884)
        '
        'Label19
        '
        Me.Label19.Height = IntConstantProvider.GetSingle(12888)
        Me.Label19.HyperLink = ConfigText.Text
        Me.Label19.Left = IntConstantProvider.GetSingle(12892)
        Me.Label19.Name = ResourceStrings.GetString(29845)
        Me.Label19.Style = ResourceStrings.GetString(29601)
        Me.Label19.Text = ResourceStrings.GetString(29845)
        Me.Label19.Top = IntConstantProvider.GetSingle(12896)
        Me.Label19.Width = IntConstantProvider.GetSingle(12900)
        '
        'Label20
        '
        Me.Label20.Height = IntConstantProvider.GetSingle(12904)
        Me.Label20.HyperLink = ConfigText.Text
        Me.Label20.Left = IntConstantProvider.GetSingle(12908)
        Me.Label20.Name = ResourceStrings.GetString(29866)
        Me.Label20.Style = ResourceStrings.GetString(29889)
        Me.Label20.Text = ResourceStrings.GetString(29866)
        Me.Label20.Top = IntConstantProvider.GetSingle(12912)
        Me.Label20.Width = IntConstantProvider.GetSingle(12916)
        '
        'Label21
        '
        Me.Label21.Height = IntConstantProvider.GetSingle(12920)
        Me.Label21.HyperLink = ConfigText.Text
        Me.Label21.Left = IntConstantProvider.GetSingle(12924)
        Me.Label21.Name = ResourceStrings.GetString(30107)
        Me.Label21.Style = ResourceStrings.GetString(30128)
        Me.Label21.Text = ResourceStrings.GetString(30374)
        Me.Label21.Top = IntConstantProvider.GetSingle(12928)
        Me.Label21.Width = IntConstantProvider.GetSingle(12932)
        '
        'Line5
        '
        Me.Line5.Height = IntConstantProvider.GetSingle(12936)
        Me.Line5.Left = IntConstantProvider.GetSingle(12940)
        Me.Line5.LineStyle = CType(IntConstantProvider.GetInt32(12944), DataDynamics.ActiveReports.LineStyle)
        Me.Line5.LineWeight = IntConstantProvider.GetSingle(12948)
        Me.Line5.Name = ResourceStrings.GetString(30399)
        Me.Line5.Top = IntConstantProvider.GetSingle(12952)
        Me.Line5.Width = IntConstantProvider.GetSingle(12956)
        Me.Line5.X1 = IntConstantProvider.GetSingle(12960)
        Me.Line5.X2 = IntConstantProvider.GetSingle(12964)
        Me.Line5.Y1 = IntConstantProvider.GetSingle(12968)
        Me.Line5.Y2 = IntConstantProvider.GetSingle(12972)
        '
        'SalesReport
        '
        Me.MasterReport = IntConstantProvider.GetInt32(12976) <> 0
        Me.PageSettings.PaperHeight = IntConstantProvider.GetSingle(12980)
        Me.PageSettings.PaperWidth = IntConstantProvider.GetSingle(12984)
        Me.PrintWidth = IntConstantProvider.GetSingle(12988)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(ResourceStrings.GetString(30422), ResourceStrings.GetString(30688)))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(ResourceStrings.GetString(30701), ResourceStrings.GetString(30770), ResourceStrings.GetString(30688)))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(ResourceStrings.GetString(30787), ResourceStrings.GetString(30957), ResourceStrings.GetString(30688)))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(ResourceStrings.GetString(30974), ResourceStrings.GetString(31043), ResourceStrings.GetString(30688)))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
