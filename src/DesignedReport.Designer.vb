Partial Public NotInheritable Class DesignedReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DesignedReport))
		Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
		Me.Ngay = New DataDynamics.ActiveReports.TextBox
		Me.Thang = New DataDynamics.ActiveReports.TextBox
		Me.Nam = New DataDynamics.ActiveReports.TextBox
		Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
		Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
		Me.TenCTyCapNuoc = New DataDynamics.ActiveReports.Label
		Me.SoDienThoai = New DataDynamics.ActiveReports.Label
		Me.ThangNam = New DataDynamics.ActiveReports.Label
		Me.TenKhachHang = New DataDynamics.ActiveReports.Label
		Me.MaKH = New DataDynamics.ActiveReports.Label
		Me.Shape1 = New DataDynamics.ActiveReports.Shape
		Me.Shape2 = New DataDynamics.ActiveReports.Shape
		Me.NgayGiaoBaoTruoc4 = New DataDynamics.ActiveReports.TextBox
		Me.Label2 = New DataDynamics.ActiveReports.Label
		Me.Label3 = New DataDynamics.ActiveReports.Label
		Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
		Me.LyDoThuTien = New DataDynamics.ActiveReports.Label
		Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
		Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
		Me.Label5 = New DataDynamics.ActiveReports.Label
		Me.Label6 = New DataDynamics.ActiveReports.Label
		Me.Label7 = New DataDynamics.ActiveReports.Label
		Me.Label10 = New DataDynamics.ActiveReports.Label
		Me.Label11 = New DataDynamics.ActiveReports.Label
		Me.Label12 = New DataDynamics.ActiveReports.Label
		Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox
		Me.Line1 = New DataDynamics.ActiveReports.CrossSectionLine
		Me.Line2 = New DataDynamics.ActiveReports.CrossSectionLine
		Me.Line3 = New DataDynamics.ActiveReports.CrossSectionLine
		Me.Line5 = New DataDynamics.ActiveReports.CrossSectionLine
		Me.Line6 = New DataDynamics.ActiveReports.Line
		Me.NgayGiaoBaoThang = New DataDynamics.ActiveReports.TextBox
		Me.Detail = New DataDynamics.ActiveReports.Detail
		Me.TenKH = New DataDynamics.ActiveReports.TextBox
		Me.BacThang = New DataDynamics.ActiveReports.Line
		Me.DiaChi = New DataDynamics.ActiveReports.TextBox
		Me.Line25 = New DataDynamics.ActiveReports.Line
		Me.GiaBieu = New DataDynamics.ActiveReports.TextBox
		Me.TieuThu = New DataDynamics.ActiveReports.TextBox
		Me.DinhMuc = New DataDynamics.ActiveReports.TextBox
		Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
		Me.Label32 = New DataDynamics.ActiveReports.Label
		Me.NgayGiaoBaoTruoc3 = New DataDynamics.ActiveReports.TextBox
		Me.Line4 = New DataDynamics.ActiveReports.Line
		Me.Label37 = New DataDynamics.ActiveReports.Label
		Me.Picture1 = New DataDynamics.ActiveReports.Picture
		Me.Label39 = New DataDynamics.ActiveReports.Label
		Me.Label40 = New DataDynamics.ActiveReports.Label
		Me.Label41 = New DataDynamics.ActiveReports.Label
		Me.Label38 = New DataDynamics.ActiveReports.Label
		Me.Label42 = New DataDynamics.ActiveReports.Label
		Me.Line8 = New DataDynamics.ActiveReports.Line
		CType(Me.Ngay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Thang, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Nam, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TenCTyCapNuoc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SoDienThoai, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ThangNam, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TenKhachHang, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MaKH, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NgayGiaoBaoTruoc4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LyDoThuTien, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NgayGiaoBaoThang, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TenKH, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DiaChi, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GiaBieu, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TieuThu, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DinhMuc, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NgayGiaoBaoTruoc3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Ngay, Me.Thang, Me.Nam, Me.TextBox10, Me.TextBox11, Me.TenCTyCapNuoc, Me.SoDienThoai, Me.ThangNam, Me.TenKhachHang, Me.MaKH, Me.Shape1, Me.Shape2, Me.NgayGiaoBaoTruoc4, Me.Label2, Me.Label3, Me.TextBox6, Me.LyDoThuTien, Me.TextBox7, Me.TextBox8, Me.Label5, Me.Label6, Me.Label7, Me.Label10, Me.Label11, Me.Label12, Me.CrossSectionBox1, Me.Line1, Me.Line2, Me.Line3, Me.Line5, Me.Line6, Me.NgayGiaoBaoThang})
		Me.PageHeader.Height = 1.597917!
		Me.PageHeader.Name = "PageHeader"
		'
		'Ngay
		'
		Me.Ngay.Height = 0.19!
		Me.Ngay.Left = 2.585!
		Me.Ngay.MultiLine = False
		Me.Ngay.Name = "Ngay"
		Me.Ngay.Style = "font-size: 7pt"
		Me.Ngay.Text = "Ngay"
		Me.Ngay.Top = 0.2100001!
		Me.Ngay.Width = 0.545!
		'
		'Thang
		'
		Me.Thang.Height = 0.19!
		Me.Thang.Left = 3.43!
		Me.Thang.Name = "Thang"
		Me.Thang.Style = "font-size: 7pt; ddo-char-set: 186"
		Me.Thang.Text = "thang"
		Me.Thang.Top = 0.2100001!
		Me.Thang.Width = 1.04!
		'
		'Nam
		'
		Me.Nam.Height = 0.19!
		Me.Nam.Left = 4.8!
		Me.Nam.MultiLine = False
		Me.Nam.Name = "Nam"
		Me.Nam.Style = "font-size: 7pt"
		Me.Nam.Text = "Nam"
		Me.Nam.Top = 0.2100001!
		Me.Nam.Width = 0.545!
		'
		'TextBox10
		'
		Me.TextBox10.Height = 0.19!
		Me.TextBox10.Left = 2.085001!
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Style = "font-size: 7pt; ddo-char-set: 186"
		Me.TextBox10.Text = "HCM, Ngày"
		Me.TextBox10.Top = 0.2100001!
		Me.TextBox10.Width = 0.4950003!
		'
		'TextBox11
		'
		Me.TextBox11.Height = 0.19!
		Me.TextBox11.Left = 0.04!
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Style = "font-size: 11pt; font-weight: bold; text-align: right; ddo-char-set: 163"
		Me.TextBox11.Text = "TBKH :"
		Me.TextBox11.Top = 1.045!
		Me.TextBox11.Width = 0.98!
		'
		'TenCTyCapNuoc
		'
		Me.TenCTyCapNuoc.Height = 0.18!
		Me.TenCTyCapNuoc.HyperLink = Nothing
		Me.TenCTyCapNuoc.Left = 1.99!
		Me.TenCTyCapNuoc.Name = "TenCTyCapNuoc"
		Me.TenCTyCapNuoc.Style = "ddo-char-set: 1"
		Me.TenCTyCapNuoc.Text = "TenCTyCapNuoc"
		Me.TenCTyCapNuoc.Top = 0.6300002!
		Me.TenCTyCapNuoc.Width = 5.906501!
		'
		'SoDienThoai
		'
		Me.SoDienThoai.Height = 0.18!
		Me.SoDienThoai.HyperLink = Nothing
		Me.SoDienThoai.Left = 3.975!
		Me.SoDienThoai.Name = "SoDienThoai"
		Me.SoDienThoai.Style = "ddo-char-set: 1"
		Me.SoDienThoai.Text = "SoDienThoai"
		Me.SoDienThoai.Top = 0.8500002!
		Me.SoDienThoai.Width = 0.1200008!
		'
		'ThangNam
		'
		Me.ThangNam.Height = 0.18!
		Me.ThangNam.HyperLink = Nothing
		Me.ThangNam.Left = 1.19!
		Me.ThangNam.Name = "ThangNam"
		Me.ThangNam.Style = "ddo-char-set: 1"
		Me.ThangNam.Text = "ThangNam"
		Me.ThangNam.Top = 1.045!
		Me.ThangNam.Width = 4.528499!
		'
		'TenKhachHang
		'
		Me.TenKhachHang.Height = 0.2!
		Me.TenKhachHang.HyperLink = Nothing
		Me.TenKhachHang.Left = 1.69!
		Me.TenKhachHang.Name = "TenKhachHang"
		Me.TenKhachHang.Style = "font-size: 8.25pt; font-weight: bold; ddo-char-set: 1"
		Me.TenKhachHang.Text = "TenKH"
		Me.TenKhachHang.Top = 1.605!
		Me.TenKhachHang.Width = 2.503!
		'
		'MaKH
		'
		Me.MaKH.Height = 0.2!
		Me.MaKH.HyperLink = Nothing
		Me.MaKH.Left = 4.333!
		Me.MaKH.Name = "MaKH"
		Me.MaKH.Style = "font-size: 8.25pt; font-weight: bold; ddo-char-set: 1"
		Me.MaKH.Text = "MaKH"
		Me.MaKH.Top = 1.605!
		Me.MaKH.Width = 1.001!
		'
		'Shape1
		'
		Me.Shape1.Height = 0.31!
		Me.Shape1.Left = 1.66!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.RoundingRadius = 9.999999!
		Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
		Me.Shape1.Top = 0.0200001!
		Me.Shape1.Width = 2.76!
		'
		'Shape2
		'
		Me.Shape2.Height = 0.31!
		Me.Shape2.Left = 4.8!
		Me.Shape2.Name = "Shape2"
		Me.Shape2.RoundingRadius = 9.999999!
		Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
		Me.Shape2.Top = 0.02000018!
		Me.Shape2.Width = 0.54!
		'
		'NgayGiaoBaoTruoc4
		'
		Me.NgayGiaoBaoTruoc4.Height = 0.19!
		Me.NgayGiaoBaoTruoc4.Left = 1.69!
		Me.NgayGiaoBaoTruoc4.MultiLine = False
		Me.NgayGiaoBaoTruoc4.Name = "NgayGiaoBaoTruoc4"
		Me.NgayGiaoBaoTruoc4.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.NgayGiaoBaoTruoc4.Text = "NgayGiaoBaoTruoc4"
		Me.NgayGiaoBaoTruoc4.Top = 0.2100001!
		Me.NgayGiaoBaoTruoc4.Width = 1.0225!
		'
		'Label2
		'
		Me.Label2.Height = 0.27!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 5.379!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.Label2.Text = "PHÒNG GIAO DỊCH KHÁCH HÀNG"
		Me.Label2.Top = 0.02000002!
		Me.Label2.Width = 1.04!
		'
		'Label3
		'
		Me.Label3.Height = 0.1980002!
		Me.Label3.HyperLink = Nothing
		Me.Label3.Left = 0.03999996!
		Me.Label3.MultiLine = False
		Me.Label3.Name = "Label3"
		Me.Label3.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.Label3.Text = "Thanh toán tiền nước Tháng"
		Me.Label3.Top = 1.426998!
		Me.Label3.Width = 1.23!
		'
		'TextBox6
		'
		Me.TextBox6.Height = 0.19!
		Me.TextBox6.Left = 1.69!
		Me.TextBox6.MultiLine = False
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.TextBox6.Text = "TextBox6"
		Me.TextBox6.Top = 0.2100001!
		Me.TextBox6.Width = 0.4!
		'
		'LyDoThuTien
		'
		Me.LyDoThuTien.Height = 0.18!
		Me.LyDoThuTien.HyperLink = Nothing
		Me.LyDoThuTien.Left = 3.975!
		Me.LyDoThuTien.Name = "LyDoThuTien"
		Me.LyDoThuTien.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.LyDoThuTien.Text = "Lý do thu tiền"
		Me.LyDoThuTien.Top = 0.7200001!
		Me.LyDoThuTien.Width = 0.5!
		'
		'TextBox7
		'
		Me.TextBox7.Height = 0.19!
		Me.TextBox7.Left = 2.2153!
		Me.TextBox7.MultiLine = False
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.TextBox7.Text = "TextBox7"
		Me.TextBox7.Top = 0.2100001!
		Me.TextBox7.Width = 0.365!
		'
		'TextBox8
		'
		Me.TextBox8.Height = 0.19!
		Me.TextBox8.Left = 3.19!
		Me.TextBox8.MultiLine = False
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.TextBox8.Text = "TextBox8"
		Me.TextBox8.Top = 0.2100001!
		Me.TextBox8.Width = 1.605!
		'
		'Label5
		'
		Me.Label5.Height = 0.198!
		Me.Label5.HyperLink = Nothing
		Me.Label5.Left = 0.03999996!
		Me.Label5.MultiLine = False
		Me.Label5.Name = "Label5"
		Me.Label5.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.Label5.Text = "Đã ngắt ngày"
		Me.Label5.Top = 1.623999!
		Me.Label5.Width = 1.105!
		'
		'Label6
		'
		Me.Label6.Height = 0.22!
		Me.Label6.HyperLink = Nothing
		Me.Label6.Left = 3.065!
		Me.Label6.Name = "Label6"
		Me.Label6.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
		Me.Label6.Text = "Giá biểu"
		Me.Label6.Top = 1.426998!
		Me.Label6.Width = 1.15!
		'
		'Label7
		'
		Me.Label7.Height = 0.1980002!
		Me.Label7.HyperLink = Nothing
		Me.Label7.Left = 2.885!
		Me.Label7.Name = "Label7"
		Me.Label7.Style = "text-align: center; ddo-charset: 163"
		Me.Label7.Text = "Đang áp dụng"
		Me.Label7.Top = 1.623999!
		Me.Label7.Width = 1.39325!
		'
		'Label10
		'
		Me.Label10.Height = 0.2!
		Me.Label10.HyperLink = Nothing
		Me.Label10.Left = 3.4255!
		Me.Label10.Name = "Label10"
		Me.Label10.Style = "text-align: center; ddo-charset: 163"
		Me.Label10.Text = "Đã giao giấy báo cho mấy hộ trong nhóm"
		Me.Label10.Top = 1.083001!
		Me.Label10.Width = 1.4835!
		'
		'Label11
		'
		Me.Label11.Height = 0.198!
		Me.Label11.HyperLink = Nothing
		Me.Label11.Left = 3.4255!
		Me.Label11.Name = "Label11"
		Me.Label11.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.Label11.Text = "Cộng tổng giấy báo nhóm"
		Me.Label11.Top = 1.425!
		Me.Label11.Width = 1.4835!
		'
		'Label12
		'
		Me.Label12.Height = 0.18!
		Me.Label12.HyperLink = Nothing
		Me.Label12.Left = 5.484!
		Me.Label12.Name = "Label12"
		Me.Label12.Style = "text-align: center; ddo-charset: 163"
		Me.Label12.Text = "QUẢN LÝ DIỆN NƯỚC SAO MAI"
		Me.Label12.Top = 0.2600002!
		Me.Label12.Width = 0.725!
		'
		'CrossSectionBox1
		'
		Me.CrossSectionBox1.Bottom = 0.4530001!
		Me.CrossSectionBox1.Left = 1.19!
		Me.CrossSectionBox1.LineWeight = 1!
		Me.CrossSectionBox1.Name = "CrossSectionBox1"
		Me.CrossSectionBox1.Radius = 10
		Me.CrossSectionBox1.Right = 5.34!
		Me.CrossSectionBox1.Top = 1.0!
		'
		'Line1
		'
		Me.Line1.Bottom = 0.4530001!
		Me.Line1.Left = 0!
		Me.Line1.LineWeight = 1!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0!
		'
		'Line2
		'
		Me.Line2.Bottom = 0.4530001!
		Me.Line2.Left = 0.03999996!
		Me.Line2.LineWeight = 1!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 1.426998!
		'
		'Line3
		'
		Me.Line3.Bottom = 0.4530001!
		Me.Line3.Left = 6.5!
		Me.Line3.LineWeight = 1!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.4850001!
		'
		'Line5
		'
		Me.Line5.Bottom = 0.4530001!
		Me.Line5.Left = 6.489!
		Me.Line5.LineWeight = 1!
		Me.Line5.Name = "Line5"
		Me.Line5.Top = 1.426998!
		'
		'Line6
		'
		Me.Line6.Height = 0!
		Me.Line6.Left = 5.460001!
		Me.Line6.LineWeight = 0!
		Me.Line6.Name = "Line6"
		Me.Line6.Top = 0.315!
		Me.Line6.Width = 0.995!
		Me.Line6.X1 = 5.460001!
		Me.Line6.X2 = 6.455001!
		Me.Line6.Y1 = 0.315!
		Me.Line6.Y2 = 0.315!
		'
		'NgayGiaoBaoThang
		'
		Me.NgayGiaoBaoThang.Height = 0.19!
		Me.NgayGiaoBaoThang.Left = 1.690001!
		Me.NgayGiaoBaoThang.MultiLine = False
		Me.NgayGiaoBaoThang.Name = "NgayGiaoBaoThang"
		Me.NgayGiaoBaoThang.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.NgayGiaoBaoThang.Text = "NgayGiaoBao"
		Me.NgayGiaoBaoThang.Top = 0.4250001!
		Me.NgayGiaoBaoThang.Width = 1.545!
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TenKH, Me.BacThang, Me.DiaChi, Me.Line25, Me.GiaBieu, Me.TieuThu, Me.DinhMuc})
		Me.Detail.Height = 0.785!
		Me.Detail.KeepTogether = True
		Me.Detail.Name = "Detail"
		'
		'TenKH
		'
		Me.TenKH.CanGrow = False
		Me.TenKH.CanShrink = True
		Me.TenKH.Height = 0.19!
		Me.TenKH.Left = 0.03999996!
		Me.TenKH.Name = "TenKH"
		Me.TenKH.Style = "ddo-char-set: 1"
		Me.TenKH.Text = "TenKH"
		Me.TenKH.Top = 0.010001!
		Me.TenKH.Width = 1.599999!
		'
		'BacThang
		'
		Me.BacThang.Height = 0.3090001!
		Me.BacThang.Left = 0.0195!
		Me.BacThang.LineWeight = 1!
		Me.BacThang.Name = "BacThang"
		Me.BacThang.Top = 0.8800002!
		Me.BacThang.Width = 6.449002!
		Me.BacThang.X1 = 0.0195!
		Me.BacThang.X2 = 6.4685!
		Me.BacThang.Y1 = 0.8800002!
		Me.BacThang.Y2 = 1.189!
		'
		'DiaChi
		'
		Me.DiaChi.CanGrow = False
		Me.DiaChi.CanShrink = True
		Me.DiaChi.Height = 0.215!
		Me.DiaChi.Left = 1.66!
		Me.DiaChi.Name = "DiaChi"
		Me.DiaChi.Style = "font-size: 7pt; white-space: nowrap; ddo-char-set: 1"
		Me.DiaChi.Text = "DiaChi"
		Me.DiaChi.Top = 0.21!
		Me.DiaChi.Width = 3.29!
		'
		'Line25
		'
		Me.Line25.Height = 0!
		Me.Line25.Left = 6.040001!
		Me.Line25.LineWeight = 0!
		Me.Line25.Name = "Line25"
		Me.Line25.Top = 0.0309999!
		Me.Line25.Width = 0.4149999!
		Me.Line25.X1 = 6.455001!
		Me.Line25.X2 = 6.04!
		Me.Line25.Y1 = 0.0309999!
		Me.Line25.Y2 = 0.0309999!
		'
		'GiaBieu
		'
		Me.GiaBieu.CanGrow = False
		Me.GiaBieu.CanShrink = True
		Me.GiaBieu.Height = 0.19!
		Me.GiaBieu.Left = 2.885!
		Me.GiaBieu.Name = "GiaBieu"
		Me.GiaBieu.Style = "ddo-char-set: 1"
		Me.GiaBieu.Text = "GiaBieu"
		Me.GiaBieu.Top = 0.41!
		Me.GiaBieu.Width = 1.278!
		'
		'TieuThu
		'
		Me.TieuThu.CanGrow = False
		Me.TieuThu.CanShrink = True
		Me.TieuThu.Height = 0.189!
		Me.TieuThu.Left = 3.37!
		Me.TieuThu.MultiLine = False
		Me.TieuThu.Name = "TieuThu"
		Me.TieuThu.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
		Me.TieuThu.Text = "TieuThu"
		Me.TieuThu.Top = 0.5960001!
		Me.TieuThu.Width = 0.589!
		'
		'DinhMuc
		'
		Me.DinhMuc.CanGrow = False
		Me.DinhMuc.CanShrink = True
		Me.DinhMuc.Height = 0.189!
		Me.DinhMuc.Left = 4.155!
		Me.DinhMuc.Name = "DinhMuc"
		Me.DinhMuc.Style = "ddo-char-set: 1"
		Me.DinhMuc.Text = "DinhMuc"
		Me.DinhMuc.Top = 0.5960001!
		Me.DinhMuc.Width = 0.909!
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label32, Me.NgayGiaoBaoTruoc3, Me.Line4, Me.Label37, Me.Picture1, Me.Label39, Me.Label40, Me.Label41, Me.Label38, Me.Label42, Me.Line8})
		Me.PageFooter.Height = 0.4530001!
		Me.PageFooter.Name = "PageFooter"
		'
		'Label32
		'
		Me.Label32.Height = 0.19!
		Me.Label32.HyperLink = Nothing
		Me.Label32.Left = 3.7234!
		Me.Label32.Name = "Label32"
		Me.Label32.Style = "font-size: 7pt; white-space: nowrap"
		Me.Label32.Text = "Cộng tổng giấy báo các nhóm cũ"
		Me.Label32.Top = 0.32!
		Me.Label32.Width = 1.815!
		'
		'NgayGiaoBaoTruoc3
		'
		Me.NgayGiaoBaoTruoc3.CanGrow = False
		Me.NgayGiaoBaoTruoc3.Height = 0.19!
		Me.NgayGiaoBaoTruoc3.Left = 5.22!
		Me.NgayGiaoBaoTruoc3.MultiLine = False
		Me.NgayGiaoBaoTruoc3.Name = "NgayGiaoBaoTruoc3"
		Me.NgayGiaoBaoTruoc3.Style = "font-size: 7pt; ddo-char-set: 1"
		Me.NgayGiaoBaoTruoc3.Text = "NgayGiaoBaoTruoc3"
		Me.NgayGiaoBaoTruoc3.Top = 0.32!
		Me.NgayGiaoBaoTruoc3.Width = 0.5!
		'
		'Line4
		'
		Me.Line4.Height = 0!
		Me.Line4.Left = 3.16!
		Me.Line4.LineWeight = 1!
		Me.Line4.Name = "Line4"
		Me.Line4.Top = 1.58!
		Me.Line4.Width = 3.329!
		Me.Line4.X1 = 3.16!
		Me.Line4.X2 = 6.489!
		Me.Line4.Y1 = 1.58!
		Me.Line4.Y2 = 1.58!
		'
		'Label37
		'
		Me.Label37.Height = 0.19!
		Me.Label37.HyperLink = Nothing
		Me.Label37.Left = 0.02000003!
		Me.Label37.Name = "Label37"
		Me.Label37.Style = "ddo-char-set: 1"
		Me.Label37.Text = "Ngày giao"
		Me.Label37.Top = 0.745!
		Me.Label37.Width = 0.8399999!
		'
		'Picture1
		'
		Me.Picture1.Height = 0.4730001!
		Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
		Me.Picture1.Left = 5.205!
		Me.Picture1.Name = "Picture1"
		Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
		Me.Picture1.Top = 0.000999856!
		Me.Picture1.Width = 1.215!
		'
		'Label39
		'
		Me.Label39.Height = 0.19!
		Me.Label39.HyperLink = Nothing
		Me.Label39.Left = 0.655!
		Me.Label39.Name = "Label39"
		Me.Label39.Style = "ddo-char-set: 1"
		Me.Label39.Text = "Label39"
		Me.Label39.Top = 0.861!
		Me.Label39.Width = 0.835!
		'
		'Label40
		'
		Me.Label40.Height = 0.19!
		Me.Label40.HyperLink = Nothing
		Me.Label40.Left = 0.123!
		Me.Label40.Name = "Label40"
		Me.Label40.Style = "vertical-align: middle; ddo-char-set: 1; ddo-wrap-mode: nowrap"
		Me.Label40.Text = "Label40"
		Me.Label40.Top = 0.194!
		Me.Label40.Width = 1.255!
		'
		'Label41
		'
		Me.Label41.Height = 0.19!
		Me.Label41.HyperLink = Nothing
		Me.Label41.Left = 0.123!
		Me.Label41.Name = "Label41"
		Me.Label41.Style = "font-size: 8pt; vertical-align: middle; ddo-char-set: 1; ddo-wrap-mode: nowrap"
		Me.Label41.Text = "Label41"
		Me.Label41.Top = 0.4000002!
		Me.Label41.Width = 0.9960002!
		'
		'Label38
		'
		Me.Label38.Height = 0.19!
		Me.Label38.HyperLink = Nothing
		Me.Label38.Left = 0.123!
		Me.Label38.Name = "Label38"
		Me.Label38.Style = "font-size: 8pt; vertical-align: middle; ddo-char-set: 1; ddo-wrap-mode: nowrap"
		Me.Label38.Text = "Label38"
		Me.Label38.Top = 0.194!
		Me.Label38.Width = 1.476!
		'
		'Label42
		'
		Me.Label42.Height = 0.19!
		Me.Label42.HyperLink = Nothing
		Me.Label42.Left = 0.123!
		Me.Label42.Name = "Label42"
		Me.Label42.Style = "font-size: 8pt; vertical-align: middle; ddo-char-set: 1; ddo-wrap-mode: nowrap"
		Me.Label42.Text = "Giao sau khi thu tiền"
		Me.Label42.Top = 0.6000002!
		Me.Label42.Width = 1.515!
		'
		'Line8
		'
		Me.Line8.Height = 1.1729!
		Me.Line8.Left = 6.489!
		Me.Line8.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
		Me.Line8.LineWeight = 1!
		Me.Line8.Name = "Line8"
		Me.Line8.Top = 0.07310009!
		Me.Line8.Width = 3.999994E-02!
		Me.Line8.X1 = 6.489!
		Me.Line8.X2 = 6.529!
		Me.Line8.Y1 = 1.245901!
		Me.Line8.Y2 = 0.07310009!
		'
		'rptBaoCaoGiayBaoNuoc
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.69291!
		Me.PageSettings.PaperWidth = 8.267715!
		Me.PrintWidth = 6.519685!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("@media print", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("DIV.Section1", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("DIV.WordSection1", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("TD.sum", "Heading3", "Normal"))
		CType(Me.Ngay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Thang, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Nam, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TenCTyCapNuoc, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SoDienThoai, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ThangNam, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TenKhachHang, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MaKH, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NgayGiaoBaoTruoc4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LyDoThuTien, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NgayGiaoBaoThang, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TenKH, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DiaChi, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GiaBieu, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TieuThu, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DinhMuc, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NgayGiaoBaoTruoc3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Friend WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
	Friend WithEvents Ngay As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Thang As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Nam As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TenCTyCapNuoc As DataDynamics.ActiveReports.Label
	Friend WithEvents SoDienThoai As DataDynamics.ActiveReports.Label
	Friend WithEvents ThangNam As DataDynamics.ActiveReports.Label
	Friend WithEvents TenKhachHang As DataDynamics.ActiveReports.Label
	Friend WithEvents MaKH As DataDynamics.ActiveReports.Label
	Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
	Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
	Friend WithEvents NgayGiaoBaoTruoc4 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
	Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents LyDoThuTien As DataDynamics.ActiveReports.Label
	Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
	Friend WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
	Friend WithEvents Line1 As DataDynamics.ActiveReports.CrossSectionLine
	Friend WithEvents Line2 As DataDynamics.ActiveReports.CrossSectionLine
	Friend WithEvents Line3 As DataDynamics.ActiveReports.CrossSectionLine
	Friend WithEvents Line5 As DataDynamics.ActiveReports.CrossSectionLine
	Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
	Friend WithEvents NgayGiaoBaoThang As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Detail As DataDynamics.ActiveReports.Detail
	Friend WithEvents TenKH As DataDynamics.ActiveReports.TextBox
	Friend WithEvents BacThang As DataDynamics.ActiveReports.Line
	Friend WithEvents DiaChi As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
	Friend WithEvents GiaBieu As DataDynamics.ActiveReports.TextBox
	Friend WithEvents TieuThu As DataDynamics.ActiveReports.TextBox
	Friend WithEvents DinhMuc As DataDynamics.ActiveReports.TextBox
	Friend WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
	Friend WithEvents Label32 As DataDynamics.ActiveReports.Label
	Friend WithEvents NgayGiaoBaoTruoc3 As DataDynamics.ActiveReports.TextBox
	Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
	Friend WithEvents Label37 As DataDynamics.ActiveReports.Label
	Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
	Friend WithEvents Label39 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label40 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label41 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label38 As DataDynamics.ActiveReports.Label
	Friend WithEvents Label42 As DataDynamics.ActiveReports.Label
	Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
End Class
