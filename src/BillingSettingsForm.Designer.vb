Partial Public NotInheritable Class BillingSettingsForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BillingSettingsForm))
        Me.grbMain = New System.Windows.Forms.GroupBox()
        Me.lblField1 = New System.Windows.Forms.Label()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.chkOption1 = New System.Windows.Forms.CheckBox()
        Me.chkOption2 = New System.Windows.Forms.CheckBox()
        Me.txtField2 = New System.Windows.Forms.TextBox()
        Me.lblField2 = New System.Windows.Forms.Label()
        Me.chkOption3 = New System.Windows.Forms.CheckBox()
        Me.lblField3 = New System.Windows.Forms.Label()
        Me.lblField4 = New System.Windows.Forms.Label()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.lblField5 = New System.Windows.Forms.Label()
        Me.lblField6 = New System.Windows.Forms.Label()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.lblField7 = New System.Windows.Forms.Label()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.txtField7 = New System.Windows.Forms.TextBox()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.lblField8 = New System.Windows.Forms.Label()
        Me.lblField9 = New System.Windows.Forms.Label()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.lblField10 = New System.Windows.Forms.Label()
        Me.lblField11 = New System.Windows.Forms.Label()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.btnTop1 = New System.Windows.Forms.Button()
        Me.btnTop2 = New System.Windows.Forms.Button()
        Me.grbSide = New System.Windows.Forms.GroupBox()
        Me.lblSide = New System.Windows.Forms.Label()
        Me.btnSide1 = New System.Windows.Forms.Button()
        Me.btnSide2 = New System.Windows.Forms.Button()
        Me.pctSide = New System.Windows.Forms.PictureBox()
        Me.grbMain.SuspendLayout()
        Me.grbSide.SuspendLayout()
        CType(Me.pctSide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbMain
        '
        Me.grbMain.Controls.Add(Me.lblField1)
        Me.grbMain.Controls.Add(Me.txtField1)
        Me.grbMain.Controls.Add(Me.chkOption1)
        Me.grbMain.Controls.Add(Me.chkOption2)
        Me.grbMain.Controls.Add(Me.txtField2)
        Me.grbMain.Controls.Add(Me.lblField2)
        Me.grbMain.Controls.Add(Me.chkOption3)
        Me.grbMain.Controls.Add(Me.lblField3)
        Me.grbMain.Controls.Add(Me.lblField4)
        Me.grbMain.Controls.Add(Me.txtField3)
        Me.grbMain.Controls.Add(Me.lblField5)
        Me.grbMain.Controls.Add(Me.lblField6)
        Me.grbMain.Controls.Add(Me.txtField4)
        Me.grbMain.Controls.Add(Me.txtField5)
        Me.grbMain.Controls.Add(Me.lblField7)
        Me.grbMain.Controls.Add(Me.txtField6)
        Me.grbMain.Controls.Add(Me.txtField7)
        Me.grbMain.Controls.Add(Me.txtField8)
        Me.grbMain.Controls.Add(Me.lblField8)
        Me.grbMain.Controls.Add(Me.lblField9)
        Me.grbMain.Controls.Add(Me.txtField9)
        Me.grbMain.Controls.Add(Me.lblField10)
        Me.grbMain.Controls.Add(Me.lblField11)
        Me.grbMain.Controls.Add(Me.txtField10)
        Me.grbMain.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8372), CType(IntConstantProvider.GetInt32(8376), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8380), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8384)))
        Me.grbMain.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8388), IntConstantProvider.GetInt32(8392))
        Me.grbMain.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8396))
        Me.grbMain.Name = ResourceStrings.GetString(1666)
        Me.grbMain.Padding = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8400))
        Me.grbMain.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8404), IntConstantProvider.GetInt32(8408))
        Me.grbMain.TabIndex = IntConstantProvider.GetInt32(8412)
        Me.grbMain.TabStop = IntConstantProvider.GetInt32(8416) <> 0
        Me.grbMain.Text = ResourceStrings.GetString(20408)
        '
        'lblField1
        '
        Me.lblField1.AutoSize = IntConstantProvider.GetInt32(8420) <> 0
        Me.lblField1.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8424), CType(IntConstantProvider.GetInt32(8428), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8432), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8436)))
        Me.lblField1.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8440), IntConstantProvider.GetInt32(8444))
        Me.lblField1.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8448), IntConstantProvider.GetInt32(8452), IntConstantProvider.GetInt32(8456), IntConstantProvider.GetInt32(8460))
        Me.lblField1.Name = ResourceStrings.GetString(2396)
        Me.lblField1.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8464), IntConstantProvider.GetInt32(8468))
        Me.lblField1.TabIndex = IntConstantProvider.GetInt32(8472)
        Me.lblField1.Text = ResourceStrings.GetString(20427)
        '
        'txtField1
        '
        Me.txtField1.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8476), IntConstantProvider.GetInt32(8480))
        Me.txtField1.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8484))
        Me.txtField1.Name = ResourceStrings.GetString(20456)
        Me.txtField1.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8488), IntConstantProvider.GetInt32(8492))
        Me.txtField1.TabIndex = IntConstantProvider.GetInt32(8496)
        '
        'chkOption1
        '
        Me.chkOption1.AutoSize = IntConstantProvider.GetInt32(8500) <> 0
        Me.chkOption1.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8504), CType(IntConstantProvider.GetInt32(8508), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8512), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8516)))
        Me.chkOption1.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8520), IntConstantProvider.GetInt32(8524))
        Me.chkOption1.Name = ResourceStrings.GetString(10446)
        Me.chkOption1.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8528), IntConstantProvider.GetInt32(8532))
        Me.chkOption1.TabIndex = IntConstantProvider.GetInt32(8536)
        Me.chkOption1.Text = ResourceStrings.GetString(10477)
        Me.chkOption1.UseVisualStyleBackColor = IntConstantProvider.GetInt32(8540) <> 0
        Me.chkOption1.Visible = IntConstantProvider.GetInt32(8544) <> 0
        '
        'chkOption2
        '
        Me.chkOption2.AutoSize = IntConstantProvider.GetInt32(8548) <> 0
        Me.chkOption2.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8552), CType(IntConstantProvider.GetInt32(8556), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8560), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8564)))
        Me.chkOption2.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8568), IntConstantProvider.GetInt32(8572))
        Me.chkOption2.Name = ResourceStrings.GetString(8250)
        Me.chkOption2.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8576), IntConstantProvider.GetInt32(8580))
        Me.chkOption2.TabIndex = IntConstantProvider.GetInt32(8584)
        Me.chkOption2.Text = ResourceStrings.GetString(8275)
        Me.chkOption2.UseVisualStyleBackColor = IntConstantProvider.GetInt32(8588) <> 0
        Me.chkOption2.Visible = IntConstantProvider.GetInt32(8592) <> 0
        '
        'txtField2
        '
        Me.txtField2.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8596), IntConstantProvider.GetInt32(8600))
        Me.txtField2.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8604))
        Me.txtField2.Name = ResourceStrings.GetString(20479)
        Me.txtField2.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8608), IntConstantProvider.GetInt32(8612))
        Me.txtField2.TabIndex = IntConstantProvider.GetInt32(8616)
        '
        'lblField2
        '
        Me.lblField2.AutoSize = IntConstantProvider.GetInt32(8620) <> 0
        Me.lblField2.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8624), CType(IntConstantProvider.GetInt32(8628), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8632), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8636)))
        Me.lblField2.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8640), IntConstantProvider.GetInt32(8644))
        Me.lblField2.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8648), IntConstantProvider.GetInt32(8652), IntConstantProvider.GetInt32(8656), IntConstantProvider.GetInt32(8660))
        Me.lblField2.Name = ResourceStrings.GetString(10401)
        Me.lblField2.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8664), IntConstantProvider.GetInt32(8668))
        Me.lblField2.TabIndex = IntConstantProvider.GetInt32(8672)
        Me.lblField2.Text = ResourceStrings.GetString(20500)
        '
        'chkOption3
        '
        Me.chkOption3.AutoSize = IntConstantProvider.GetInt32(8676) <> 0
        Me.chkOption3.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8680), CType(IntConstantProvider.GetInt32(8684), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8688), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8692)))
        Me.chkOption3.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8696), IntConstantProvider.GetInt32(8700))
        Me.chkOption3.Name = ResourceStrings.GetString(20525)
        Me.chkOption3.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8704), IntConstantProvider.GetInt32(8708))
        Me.chkOption3.TabIndex = IntConstantProvider.GetInt32(8712)
        Me.chkOption3.Text = ResourceStrings.GetString(20542)
        Me.chkOption3.UseVisualStyleBackColor = IntConstantProvider.GetInt32(8716) <> 0
        Me.chkOption3.Visible = IntConstantProvider.GetInt32(8720) <> 0
        '
        'lblField3
        '
        Me.lblField3.AutoSize = IntConstantProvider.GetInt32(8724) <> 0
        Me.lblField3.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8728), CType(IntConstantProvider.GetInt32(8732), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8736), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8740)))
        Me.lblField3.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8744), IntConstantProvider.GetInt32(8748))
        Me.lblField3.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8752), IntConstantProvider.GetInt32(8756), IntConstantProvider.GetInt32(8760), IntConstantProvider.GetInt32(8764))
        Me.lblField3.Name = ResourceStrings.GetString(2276)
        Me.lblField3.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8768), IntConstantProvider.GetInt32(8772))
        Me.lblField3.TabIndex = IntConstantProvider.GetInt32(8776)
        Me.lblField3.Text = ResourceStrings.GetString(20559)
        '
        'lblField4
        '
        Me.lblField4.AutoSize = IntConstantProvider.GetInt32(8780) <> 0
        Me.lblField4.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8784), CType(IntConstantProvider.GetInt32(8788), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8792), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8796)))
        Me.lblField4.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8800), IntConstantProvider.GetInt32(8804))
        Me.lblField4.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8808), IntConstantProvider.GetInt32(8812), IntConstantProvider.GetInt32(8816), IntConstantProvider.GetInt32(8820))
        Me.lblField4.Name = ResourceStrings.GetString(2360)
        Me.lblField4.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8824), IntConstantProvider.GetInt32(8828))
        Me.lblField4.TabIndex = IntConstantProvider.GetInt32(8832)
        Me.lblField4.Text = ResourceStrings.GetString(20580)
        '
        'txtField3
        '
        Me.txtField3.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8836), IntConstantProvider.GetInt32(8840))
        Me.txtField3.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8844))
        Me.txtField3.MaxLength = IntConstantProvider.GetInt32(8848)
        Me.txtField3.Name = ResourceStrings.GetString(2009)
        Me.txtField3.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8852), IntConstantProvider.GetInt32(8856))
        Me.txtField3.TabIndex = IntConstantProvider.GetInt32(8860)
        Me.txtField3.TextAlign = CType(IntConstantProvider.GetInt32(8864), System.Windows.Forms.HorizontalAlignment)
        '
        'lblField5
        '
        Me.lblField5.AutoSize = IntConstantProvider.GetInt32(8868) <> 0
        Me.lblField5.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(8872), CType(IntConstantProvider.GetInt32(8876), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(8880), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(8884)))
        Me.lblField5.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8888), IntConstantProvider.GetInt32(8892))
        Me.lblField5.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8896), IntConstantProvider.GetInt32(8900), IntConstantProvider.GetInt32(8904), IntConstantProvider.GetInt32(8908))
        Me.lblField5.Name = ResourceStrings.GetString(20605)
        Me.lblField5.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8912), IntConstantProvider.GetInt32(8916))
        Me.lblField5.TabIndex = IntConstantProvider.GetInt32(8920)
        Me.lblField5.Text = ResourceStrings.GetString(20620)
        '
        'lblField6
        '
        Me.lblField6.AutoSize = IntConstantProvider.GetInt32(8924) <> 0
        Me.lblField6.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8928), IntConstantProvider.GetInt32(8932))
        Me.lblField6.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8936), IntConstantProvider.GetInt32(8940), IntConstantProvider.GetInt32(8944), IntConstantProvider.GetInt32(8948))
        Me.lblField6.Name = ResourceStrings.GetString(2626)
        Me.lblField6.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8952), IntConstantProvider.GetInt32(8956))
        Me.lblField6.TabIndex = IntConstantProvider.GetInt32(8960)
        Me.lblField6.Text = ResourceStrings.GetString(20637)
        '
        'txtField4
        '
        Me.txtField4.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8964), IntConstantProvider.GetInt32(8968))
        Me.txtField4.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(8972))
        Me.txtField4.MaxLength = IntConstantProvider.GetInt32(8976)
        Me.txtField4.Name = ResourceStrings.GetString(20682)
        Me.txtField4.ScrollBars = CType(IntConstantProvider.GetInt32(8980), System.Windows.Forms.ScrollBars)
        Me.txtField4.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(8984), IntConstantProvider.GetInt32(8988))
        Me.txtField4.TabIndex = IntConstantProvider.GetInt32(8992)
        '
        'txtField5
        '
        Me.txtField5.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(8996), IntConstantProvider.GetInt32(9000))
        Me.txtField5.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9004))
        Me.txtField5.Name = ResourceStrings.GetString(20699)
        Me.txtField5.ScrollBars = CType(IntConstantProvider.GetInt32(9008), System.Windows.Forms.ScrollBars)
        Me.txtField5.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9012), IntConstantProvider.GetInt32(9016))
        Me.txtField5.TabIndex = IntConstantProvider.GetInt32(9020)
        '
        'lblField7
        '
        Me.lblField7.AutoSize = IntConstantProvider.GetInt32(9024) <> 0
        Me.lblField7.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9028), CType(IntConstantProvider.GetInt32(9032), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9036), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9040)))
        Me.lblField7.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9044), IntConstantProvider.GetInt32(9048))
        Me.lblField7.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9052), IntConstantProvider.GetInt32(9056), IntConstantProvider.GetInt32(9060), IntConstantProvider.GetInt32(9064))
        Me.lblField7.Name = ResourceStrings.GetString(1735)
        Me.lblField7.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9068), IntConstantProvider.GetInt32(9072))
        Me.lblField7.TabIndex = IntConstantProvider.GetInt32(9076)
        Me.lblField7.Text = ResourceStrings.GetString(20724)
        '
        'txtField6
        '
        Me.txtField6.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9080), IntConstantProvider.GetInt32(9084))
        Me.txtField6.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9088))
        Me.txtField6.Name = ResourceStrings.GetString(20737)
        Me.txtField6.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9092), IntConstantProvider.GetInt32(9096))
        Me.txtField6.TabIndex = IntConstantProvider.GetInt32(9100)
        '
        'txtField7
        '
        Me.txtField7.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9104), IntConstantProvider.GetInt32(9108))
        Me.txtField7.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9112))
        Me.txtField7.Name = ResourceStrings.GetString(20764)
        Me.txtField7.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9116), IntConstantProvider.GetInt32(9120))
        Me.txtField7.TabIndex = IntConstantProvider.GetInt32(9124)
        '
        'txtField8
        '
        Me.txtField8.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9128), IntConstantProvider.GetInt32(9132))
        Me.txtField8.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9136))
        Me.txtField8.Name = ResourceStrings.GetString(20785)
        Me.txtField8.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9140), IntConstantProvider.GetInt32(9144))
        Me.txtField8.TabIndex = IntConstantProvider.GetInt32(9148)
        '
        'lblField8
        '
        Me.lblField8.AutoSize = IntConstantProvider.GetInt32(9152) <> 0
        Me.lblField8.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9156), CType(IntConstantProvider.GetInt32(9160), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9164), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9168)))
        Me.lblField8.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9172), IntConstantProvider.GetInt32(9176))
        Me.lblField8.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9180), IntConstantProvider.GetInt32(9184), IntConstantProvider.GetInt32(9188), IntConstantProvider.GetInt32(9192))
        Me.lblField8.Name = ResourceStrings.GetString(1858)
        Me.lblField8.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9196), IntConstantProvider.GetInt32(9200))
        Me.lblField8.TabIndex = IntConstantProvider.GetInt32(9204)
        Me.lblField8.Text = ResourceStrings.GetString(20806)
        '
        'lblField9
        '
        Me.lblField9.AutoSize = IntConstantProvider.GetInt32(9208) <> 0
        Me.lblField9.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9212), CType(IntConstantProvider.GetInt32(9216), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9220), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9224)))
        Me.lblField9.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9228), IntConstantProvider.GetInt32(9232))
        Me.lblField9.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9236), IntConstantProvider.GetInt32(9240), IntConstantProvider.GetInt32(9244), IntConstantProvider.GetInt32(9248))
        Me.lblField9.Name = ResourceStrings.GetString(2238)
        Me.lblField9.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9252), IntConstantProvider.GetInt32(9256))
        Me.lblField9.TabIndex = IntConstantProvider.GetInt32(9260)
        Me.lblField9.Text = ResourceStrings.GetString(20831)
        '
        'txtField9
        '
        Me.txtField9.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9264), IntConstantProvider.GetInt32(9268))
        Me.txtField9.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9272))
        Me.txtField9.Name = ResourceStrings.GetString(2082)
        Me.txtField9.ScrollBars = CType(IntConstantProvider.GetInt32(9276), System.Windows.Forms.ScrollBars)
        Me.txtField9.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9280), IntConstantProvider.GetInt32(9284))
        Me.txtField9.TabIndex = IntConstantProvider.GetInt32(9288)
        '
        'lblField10
        '
        Me.lblField10.AutoSize = IntConstantProvider.GetInt32(9292) <> 0
        Me.lblField10.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9296), CType(IntConstantProvider.GetInt32(9300), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9304), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9308)))
        Me.lblField10.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9312), IntConstantProvider.GetInt32(9316))
        Me.lblField10.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9320), IntConstantProvider.GetInt32(9324), IntConstantProvider.GetInt32(9328), IntConstantProvider.GetInt32(9332))
        Me.lblField10.Name = ResourceStrings.GetString(2432)
        Me.lblField10.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9336), IntConstantProvider.GetInt32(9340))
        Me.lblField10.TabIndex = IntConstantProvider.GetInt32(9344)
        Me.lblField10.Text = ResourceStrings.GetString(2445)
        '
        'lblField11
        '
        Me.lblField11.AutoSize = IntConstantProvider.GetInt32(9348) <> 0
        Me.lblField11.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9352), CType(IntConstantProvider.GetInt32(9356), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9360), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9364)))
        Me.lblField11.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9368), IntConstantProvider.GetInt32(9372))
        Me.lblField11.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9376), IntConstantProvider.GetInt32(9380), IntConstantProvider.GetInt32(9384), IntConstantProvider.GetInt32(9388))
        Me.lblField11.Name = ResourceStrings.GetString(2460)
        Me.lblField11.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9392), IntConstantProvider.GetInt32(9396))
        Me.lblField11.TabIndex = IntConstantProvider.GetInt32(9400)
        Me.lblField11.Text = ResourceStrings.GetString(20856)
        '
        'txtField10
        '
        Me.txtField10.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9404), IntConstantProvider.GetInt32(9408))
        Me.txtField10.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9412))
        Me.txtField10.Name = ResourceStrings.GetString(20877)
        Me.txtField10.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9416), IntConstantProvider.GetInt32(9420))
        Me.txtField10.TabIndex = IntConstantProvider.GetInt32(9424)
        '
        'btnTop1
        '
        Me.btnTop1.BackColor = PrintHelper15.Create()
        Me.btnTop1.Cursor = SharedHolder076.Create()
        Me.btnTop1.FlatAppearance.BorderSize = IntConstantProvider.GetInt32(9428)
        Me.btnTop1.FlatStyle = CType(IntConstantProvider.GetInt32(9432), System.Windows.Forms.FlatStyle)
        Me.btnTop1.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9436), CType(IntConstantProvider.GetInt32(9440), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9444), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9448)))
        Me.btnTop1.ForeColor = WhiteColorProvider.Run()
        Me.btnTop1.Image = CType(resources.GetObject(ResourceStrings.GetString(2494)), System.Drawing.Image)
        Me.btnTop1.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9452), IntConstantProvider.GetInt32(9456))
        Me.btnTop1.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9460))
        Me.btnTop1.Name = ResourceStrings.GetString(2521)
        Me.btnTop1.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9464), IntConstantProvider.GetInt32(9468))
        Me.btnTop1.TabIndex = IntConstantProvider.GetInt32(9472)
        Me.btnTop1.Text = ResourceStrings.GetString(20894)
        Me.btnTop1.TextAlign = CType(IntConstantProvider.GetInt32(9476), System.Drawing.ContentAlignment)
        Me.btnTop1.TextImageRelation = CType(IntConstantProvider.GetInt32(9480), System.Windows.Forms.TextImageRelation)
        Me.btnTop1.UseVisualStyleBackColor = IntConstantProvider.GetInt32(9484) <> 0
        '
        'btnTop2
        '
        Me.btnTop2.BackColor = SharedHolder015.Create()
        Me.btnTop2.Cursor = SharedHolder076.Create()
        Me.btnTop2.FlatAppearance.BorderSize = IntConstantProvider.GetInt32(9488)
        Me.btnTop2.FlatStyle = CType(IntConstantProvider.GetInt32(9492), System.Windows.Forms.FlatStyle)
        Me.btnTop2.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9496), CType(IntConstantProvider.GetInt32(9500), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9504), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9508)))
        Me.btnTop2.ForeColor = WhiteColorProvider.Run()
        Me.btnTop2.Image = CType(resources.GetObject(ResourceStrings.GetString(2565)), System.Drawing.Image)
        Me.btnTop2.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9512), IntConstantProvider.GetInt32(9516))
        Me.btnTop2.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9520))
        Me.btnTop2.Name = ResourceStrings.GetString(2592)
        Me.btnTop2.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9524), IntConstantProvider.GetInt32(9528))
        Me.btnTop2.TabIndex = IntConstantProvider.GetInt32(9532)
        Me.btnTop2.Text = ResourceStrings.GetString(2607)
        Me.btnTop2.TextAlign = CType(IntConstantProvider.GetInt32(9536), System.Drawing.ContentAlignment)
        Me.btnTop2.TextImageRelation = CType(IntConstantProvider.GetInt32(9540), System.Windows.Forms.TextImageRelation)
        Me.btnTop2.UseVisualStyleBackColor = IntConstantProvider.GetInt32(9544) <> 0
        '
        'grbSide
        '
        Me.grbSide.Controls.Add(Me.lblSide)
        Me.grbSide.Controls.Add(Me.btnSide1)
        Me.grbSide.Controls.Add(Me.btnSide2)
        Me.grbSide.Controls.Add(Me.pctSide)
        Me.grbSide.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9548), CType(IntConstantProvider.GetInt32(9552), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9556), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9560)))
        Me.grbSide.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9564), IntConstantProvider.GetInt32(9568))
        Me.grbSide.Name = ResourceStrings.GetString(20921)
        Me.grbSide.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9572), IntConstantProvider.GetInt32(9576))
        Me.grbSide.TabIndex = IntConstantProvider.GetInt32(9580)
        Me.grbSide.TabStop = IntConstantProvider.GetInt32(9584) <> 0
        Me.grbSide.Text = ResourceStrings.GetString(20940)
        '
        'lblSide
        '
        Me.lblSide.AutoSize = IntConstantProvider.GetInt32(9588) <> 0
        Me.lblSide.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9592), IntConstantProvider.GetInt32(9596))
        Me.lblSide.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9600), IntConstantProvider.GetInt32(9604), IntConstantProvider.GetInt32(9608), IntConstantProvider.GetInt32(9612))
        Me.lblSide.Name = ResourceStrings.GetString(20975)
        Me.lblSide.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9616), IntConstantProvider.GetInt32(9620))
        Me.lblSide.TabIndex = IntConstantProvider.GetInt32(9624)
        Me.lblSide.Text = ResourceStrings.GetString(20994)
        '
        'btnSide1
        '
        Me.btnSide1.Cursor = SharedHolder076.Create()
        Me.btnSide1.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9628), CType(IntConstantProvider.GetInt32(9632), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9636), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9640)))
        Me.btnSide1.ForeColor = InstanceHolder108.Create()
        Me.btnSide1.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9644), IntConstantProvider.GetInt32(9648))
        Me.btnSide1.Name = ResourceStrings.GetString(21009)
        Me.btnSide1.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9652), IntConstantProvider.GetInt32(9656))
        Me.btnSide1.TabIndex = IntConstantProvider.GetInt32(9660)
        Me.btnSide1.Text = ResourceStrings.GetString(21034)
        Me.btnSide1.UseVisualStyleBackColor = IntConstantProvider.GetInt32(9664) <> 0
        '
        'btnSide2
        '
        Me.btnSide2.Cursor = SharedHolder076.Create()
        Me.btnSide2.Font = New System.Drawing.Font(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(9668), CType(IntConstantProvider.GetInt32(9672), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9676), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9680)))
        Me.btnSide2.ForeColor = InstanceHolder108.Create()
        Me.btnSide2.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9684), IntConstantProvider.GetInt32(9688))
        Me.btnSide2.Name = ResourceStrings.GetString(21045)
        Me.btnSide2.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9692), IntConstantProvider.GetInt32(9696))
        Me.btnSide2.TabIndex = IntConstantProvider.GetInt32(9700)
        Me.btnSide2.Text = ResourceStrings.GetString(21064)
        Me.btnSide2.UseVisualStyleBackColor = IntConstantProvider.GetInt32(9704) <> 0
        '
        'pctSide
        '
        Me.pctSide.BackColor = PictureBackColorProvider.Create()
        Me.pctSide.Image = CType(resources.GetObject(ResourceStrings.GetString(21081)), System.Drawing.Image)
        Me.pctSide.Location = New System.Drawing.Point(IntConstantProvider.GetInt32(9708), IntConstantProvider.GetInt32(9712))
        Me.pctSide.Name = ResourceStrings.GetString(21112)
        Me.pctSide.Size = New System.Drawing.Size(IntConstantProvider.GetInt32(9716), IntConstantProvider.GetInt32(9720))
        Me.pctSide.SizeMode = CType(IntConstantProvider.GetInt32(9724), System.Windows.Forms.PictureBoxSizeMode)
        Me.pctSide.TabIndex = IntConstantProvider.GetInt32(9728)
        Me.pctSide.TabStop = IntConstantProvider.GetInt32(9732) <> 0
        '
        'BillingSettingsForm
        '
        Me.Appearance.Options.UseFont = IntConstantProvider.GetInt32(9736) <> 0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(IntConstantProvider.GetSingle(9740), IntConstantProvider.GetSingle(9744))
        Me.AutoScaleMode = CType(IntConstantProvider.GetInt32(9748), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(IntConstantProvider.GetInt32(9752), IntConstantProvider.GetInt32(9756))
        Me.Controls.Add(Me.btnTop1)
        Me.Controls.Add(Me.btnTop2)
        Me.Controls.Add(Me.grbMain)
        Me.Controls.Add(Me.grbSide)
        Me.Font = New System.Drawing.Font(ResourceStrings.GetString(1179), IntConstantProvider.GetSingle(9760), CType(IntConstantProvider.GetInt32(9764), System.Drawing.FontStyle), CType(IntConstantProvider.GetInt32(9768), System.Drawing.GraphicsUnit), CByte(IntConstantProvider.GetInt32(9772)))
        Me.FormBorderStyle = CType(IntConstantProvider.GetInt32(9776), System.Windows.Forms.FormBorderStyle)
        Me.KeyPreview = IntConstantProvider.GetInt32(9780) <> 0
        Me.Margin = New System.Windows.Forms.Padding(IntConstantProvider.GetInt32(9784))
        Me.MaximizeBox = IntConstantProvider.GetInt32(9788) <> 0
        Me.MinimizeBox = IntConstantProvider.GetInt32(9792) <> 0
        Me.Name = ResourceStrings.GetString(21131)
        Me.StartPosition = CType(IntConstantProvider.GetInt32(9796), System.Windows.Forms.FormStartPosition)
        Me.Text = ResourceStrings.GetString(21152)
        Me.grbMain.ResumeLayout(IntConstantProvider.GetInt32(9800) <> 0)
        Me.grbMain.PerformLayout()
        Me.grbSide.ResumeLayout(IntConstantProvider.GetInt32(9804) <> 0)
        Me.grbSide.PerformLayout()
        CType(Me.pctSide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(IntConstantProvider.GetInt32(9808) <> 0)
        AddHandler Me.Load, AddressOf HandleFormLoad
        AddHandler Me.KeyDown, AddressOf HandleKeyDown
        AddHandler Me.FormClosed, AddressOf OnFormClosed
        AddHandler Me.btnTop1.Click, AddressOf SaveRecord
        AddHandler Me.btnTop2.Click, AddressOf OnCancelClick
        AddHandler Me.btnSide1.Click, AddressOf OnBrowseClick
        AddHandler Me.btnSide2.Click, AddressOf OnClearClick
        AddHandler Me.txtField1.KeyPress, AddressOf ToggleFlagOnKeyPress1
        AddHandler Me.txtField2.KeyPress, AddressOf ToggleFlagOnKeyPress2
        AddHandler Me.txtField3.KeyPress, AddressOf ToggleFlagOnKeyPress3
        AddHandler Me.txtField4.KeyPress, AddressOf ToggleFlagOnKeyPress4
        AddHandler Me.txtField5.KeyPress, AddressOf ToggleFlagOnKeyPress5
        AddHandler Me.txtField6.KeyPress, AddressOf ToggleFlagOnKeyPress6
        AddHandler Me.txtField7.KeyPress, AddressOf ToggleFlagOnKeyPress7
        AddHandler Me.txtField10.KeyPress, AddressOf ToggleFlagOnKeyPress8
        AddHandler Me.txtField8.KeyPress, AddressOf ToggleFlagOnKeyPress9
        AddHandler Me.txtField9.KeyPress, AddressOf OnKeyPressFilter
        AddHandler Me.chkOption1.KeyDown, AddressOf ToggleFlagOnKeyDown1
        AddHandler Me.chkOption2.KeyDown, AddressOf ToggleFlagOnKeyDown2
        AddHandler Me.txtField10.Leave, AddressOf UpdateButtonState
        AddHandler Me.txtField10.Leave, AddressOf FormatSizeOnLeave

    End Sub
    Friend WithEvents grbMain As System.Windows.Forms.GroupBox
    Friend WithEvents lblField1 As System.Windows.Forms.Label
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents chkOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField2 As System.Windows.Forms.TextBox
    Friend WithEvents lblField2 As System.Windows.Forms.Label
    Friend WithEvents chkOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblField3 As System.Windows.Forms.Label
    Friend WithEvents lblField4 As System.Windows.Forms.Label
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents lblField5 As System.Windows.Forms.Label
    Friend WithEvents lblField6 As System.Windows.Forms.Label
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
    Friend WithEvents lblField7 As System.Windows.Forms.Label
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents txtField7 As System.Windows.Forms.TextBox
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents lblField8 As System.Windows.Forms.Label
    Friend WithEvents lblField9 As System.Windows.Forms.Label
    Friend WithEvents txtField9 As System.Windows.Forms.TextBox
    Friend WithEvents lblField10 As System.Windows.Forms.Label
    Friend WithEvents lblField11 As System.Windows.Forms.Label
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents btnTop1 As System.Windows.Forms.Button
    Friend WithEvents btnTop2 As System.Windows.Forms.Button
    Friend WithEvents grbSide As System.Windows.Forms.GroupBox
    Friend WithEvents lblSide As System.Windows.Forms.Label
    Friend WithEvents btnSide1 As System.Windows.Forms.Button
    Friend WithEvents btnSide2 As System.Windows.Forms.Button
    Friend WithEvents pctSide As System.Windows.Forms.PictureBox
End Class
