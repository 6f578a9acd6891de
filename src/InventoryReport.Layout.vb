Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub BuildLayout()
        ' Builds the whole layout: creates every control, places each one in the page header,
        ' detail or footer, and sets paper size and styles. The resource manager is keyed on this
        ' type, and the logo is read from it as "Picture1.ImageData", so renaming the class or
        ' Picture1 must keep that resource entry in step.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventoryReport))
        ' Every control is constructed here before any BeginInit call below. Those casts would
        ' throw a NullReferenceException on a field that was still Nothing, so a new control's New
        ' line must come before its BeginInit.
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.txt_customer_name = New DataDynamics.ActiveReports.TextBox()
        Me.txt_account_no = New DataDynamics.ActiveReports.TextBox()
        Me.txt_account_name = New DataDynamics.ActiveReports.TextBox()
        Me.txt_cycle_name = New DataDynamics.ActiveReports.TextBox()
        Me.txt_route_name = New DataDynamics.ActiveReports.TextBox()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        ' Shape1 and Shape2 are constructed here but do not appear in the BeginInit and EndInit
        ' lists. Neither do the cross-section and Line objects; those lists hold only the text
        ' boxes, labels, Picture1 and the report itself.
        Me.Shape1 = New DataDynamics.ActiveReports.Shape()
        Me.Shape2 = New DataDynamics.ActiveReports.Shape()
        Me.txt_address = New DataDynamics.ActiveReports.TextBox()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.txt_grand_total_amount = New DataDynamics.ActiveReports.TextBox()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.txt_price = New DataDynamics.ActiveReports.TextBox()
        Me.txt_normal_latrine_rate = New DataDynamics.ActiveReports.TextBox()
        Me.Label10 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.Label12 = New DataDynamics.ActiveReports.Label()
        Me.Label14 = New DataDynamics.ActiveReports.Label()
        Me.Label15 = New DataDynamics.ActiveReports.Label()
        ' The cross-section box and its four lines are created with the header controls because
        ' they are added to PageHeader, the section where they start.
        Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
        Me.CrossSectionLine2 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine1 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine3 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.CrossSectionLine4 = New DataDynamics.ActiveReports.CrossSectionLine()
        Me.Line17 = New DataDynamics.ActiveReports.Line()
        Me.txt_cr_no = New DataDynamics.ActiveReports.TextBox()
        ' Detail is created between the header and footer controls, and its own controls follow
        ' it. Only creation before the BeginInit block matters, not the order within this run.
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.txt_cylce_date = New DataDynamics.ActiveReports.TextBox()
        Me.Line16 = New DataDynamics.ActiveReports.Line()
        Me.txt_different_latrine_rate = New DataDynamics.ActiveReports.TextBox()
        Me.Line18 = New DataDynamics.ActiveReports.Line()
        Me.txt_one_month_total_amount = New DataDynamics.ActiveReports.TextBox()
        Me.txt_tank_capacity = New DataDynamics.ActiveReports.TextBox()
        Me.txt_hh = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.Label13 = New DataDynamics.ActiveReports.Label()
        Me.txt_page_no = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        ' txt_user_name is created as a Label despite its prefix, matching its field type at the
        ' end of the class.
        Me.txt_user_name = New DataDynamics.ActiveReports.Label()
        Me.Picture1 = New DataDynamics.ActiveReports.Picture()
        Me.Label16 = New DataDynamics.ActiveReports.Label()
        Me.Label17 = New DataDynamics.ActiveReports.Label()
        Me.Label18 = New DataDynamics.ActiveReports.Label()
        Me.Label19 = New DataDynamics.ActiveReports.Label()
        Me.Label20 = New DataDynamics.ActiveReports.Label()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        ' Each control enters initialization before its properties are set and leaves it in the
        ' EndInit block below. A control added to one list needs the other too. The report itself
        ' opens last here and closes last there.
        CType(Me.txt_customer_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_account_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_account_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_cycle_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_route_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_grand_total_amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_price, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_normal_latrine_rate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_cr_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_cylce_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_different_latrine_rate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_one_month_total_amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_tank_capacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_hh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_page_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_user_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        ' The report's own BeginInit comes after all of its controls', so every control is already
        ' initializing when the report starts.
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txt_customer_name, Me.txt_account_no, Me.txt_account_name, Me.txt_cycle_name, Me.txt_route_name, Me.Label3, Me.Label4, Me.Label1, Me.Label2, Me.Label5, Me.Shape1, Me.Shape2, Me.txt_address, Me.Label8, Me.Label9, Me.txt_grand_total_amount, Me.Label6, Me.txt_price, Me.txt_normal_latrine_rate, Me.Label10, Me.Label7, Me.Label11, Me.Label12, Me.Label14, Me.Label15, Me.CrossSectionBox1, Me.CrossSectionLine2, Me.CrossSectionLine1, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.Line17, Me.txt_cr_no})
        ' Height in inches. The lowest header control, txt_grand_total_amount, ends at 4.02 + 0.25
        ' = 4.27, inside 4.385.
        Me.PageHeader.Height = 4.385!
        ' Section and control Name values repeat their field names. Picture1's name is also the
        ' prefix of its resource key, so that one at least must not drift.
        Me.PageHeader.Name = "PageHeader"
        '
        'txt_customer_name
        '
        Me.txt_customer_name.Height = 0.2!
        ' Header values all start at 4.545 and are 2.101 wide, ending at 6.646. That is right of
        ' the captions at 3.575, which end at 4.375 with width 0.8, and inside the frame's right
        ' edge at 6.96.
        Me.txt_customer_name.Left = 4.545!
        ' MultiLine off keeps the name on a single line in the 0.2 height instead of wrapping.
        Me.txt_customer_name.MultiLine = False
        Me.txt_customer_name.Name = "txt_customer_name"
        ' The style is an inline CSS-like string. text-align right makes each value end flush at
        ' 6.646 rather than start at 4.545.
        Me.txt_customer_name.Style = "ddo-font-vertical: none; text-align: right; font-size: 10pt; font-weight: bold; " & _
    "font-family: ""Times New Roman""; "
        ' This Text is only the initial content and prints as is unless other code replaces it
        ' before the page renders.
        Me.txt_customer_name.Text = "txt_customer_name"
        ' Top 0.657 places the 0.2-high value inside the band of Label3, which runs from 0.629 to
        ' 0.629 + 0.252 = 0.881.
        Me.txt_customer_name.Top = 0.657!
        Me.txt_customer_name.Width = 2.101!
        '
        'txt_account_no
        '
        Me.txt_account_no.Height = 0.2!
        Me.txt_account_no.Left = 4.545!
        Me.txt_account_no.Name = "txt_account_no"
        Me.txt_account_no.Style = "ddo-font-vertical: none; text-align: right; font-size: 10pt; font-weight: bold; " & _
    "font-family: ""Times New Roman""; "
        Me.txt_account_no.Text = "txt_grand_total_amount"
        ' Top 0.981 keeps the value within Label4, which runs from 0.944 to 1.196.
        Me.txt_account_no.Top = 0.981!
        Me.txt_account_no.Width = 2.101!
        '
        'txt_account_name
        '
        Me.txt_account_name.Height = 0.2!
        Me.txt_account_name.Left = 4.545!
        ' MultiLine is off here as on txt_customer_name, so a long account name stays on one line.
        Me.txt_account_name.MultiLine = False
        Me.txt_account_name.Name = "txt_account_name"
        ' Unlike its neighbours, this style adds vertical-align top, which pins the text to the
        ' top of its 0.2 box.
        Me.txt_account_name.Style = "ddo-font-vertical: none; text-align: right; vertical-align: top; font-size: 10pt;" & _
    " font-weight: bold; font-family: ""Times New Roman""; "
        Me.txt_account_name.Text = "txt_account_name"
        ' Top 1.276 lies within Label1's band of 1.248 to 1.498.
        Me.txt_account_name.Top = 1.276!
        Me.txt_account_name.Width = 2.101!
        '
        'txt_cycle_name
        '
        Me.txt_cycle_name.Height = 0.2!
        Me.txt_cycle_name.Left = 4.545!
        Me.txt_cycle_name.Name = "txt_cycle_name"
        Me.txt_cycle_name.Style = "ddo-font-vertical: none; text-align: right; font-size: 10pt; font-weight: bold; " & _
    "font-family: ""Times New Roman""; "
        ' The initial text is the word Cycle rather than the field name used by the first three
        ' values.
        Me.txt_cycle_name.Text = "Cycle"
        ' Top 1.638 is the same as Label2's, so caption and value start on the same line.
        Me.txt_cycle_name.Top = 1.638!
        Me.txt_cycle_name.Width = 2.101!
        '
        'txt_route_name
        '
        Me.txt_route_name.Height = 0.2!
        Me.txt_route_name.Left = 4.545!
        Me.txt_route_name.Name = "txt_route_name"
        Me.txt_route_name.Style = "ddo-font-vertical: none; text-align: right; font-size: 10pt; font-weight: bold; " & _
    "font-family: ""Times New Roman""; "
        Me.txt_route_name.Text = "Route"
        Me.txt_route_name.Top = 1.931!
        ' Top 1.931 starts 0.013 above Label5 at 1.944, the only one of these five values placed
        ' above its caption.
        Me.txt_route_name.Width = 2.101!
        '
        'Label3
        '
        Me.Label3.Height = 0.2519999!
        ' HyperLink Nothing leaves the caption without a link, and every label in this layout sets
        ' it the same way.
        Me.Label3.HyperLink = Nothing
        ' Captions share Left 3.575 and sit level with their value fields to the right, within
        ' about 0.03.
        Me.Label3.Left = 3.575!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        ' Captions carry fixed Label text, while the values to their right are TextBoxes.
        Me.Label3.Text = "Customer Name"
        Me.Label3.Top = 0.629!
        ' Width 0.8 ends the caption at 4.375, leaving 0.17 before the values at 4.545.
        Me.Label3.Width = 0.8!
        '
        'Label4
        '
        Me.Label4.Height = 0.2519999!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.575!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.Label4.Text = "Account No"
        Me.Label4.Top = 0.9440001!
        Me.Label4.Width = 0.8!
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.575!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.Label1.Text = "Account Name"
        Me.Label1.Top = 1.248!
        ' Label1 is wider at 0.847 and ends at 4.422, still 0.123 left of the value column.
        Me.Label1.Width = 0.847!
        '
        'Label2
        '
        Me.Label2.Height = 0.2519999!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.575!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: Black; font-size: 10pt; font-weight: bold; font-family: ""Times New Roman"";" & _
    " "
        Me.Label2.Text = "Cycle Name"
        ' Same Top as txt_cycle_name, so this caption and its value share a baseline region.
        Me.Label2.Top = 1.638!
        Me.Label2.Width = 0.8!
        '
        'Label5
        '
        Me.Label5.Height = 0.2519999!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.575!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.Label5.Text = "Route Name"
        Me.Label5.Top = 1.9440001!
        Me.Label5.Width = 0.8!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        ' Shape1 runs from 3.76 to 3.76 + 1.4 = 5.16, which encloses Label9 from 3.954 to 5.124.
        Me.Shape1.Left = 3.76!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 4.0!
        ' Rounded heading box, 1.4 wide, starting at 3.76. Shape2 repeats it at 5.36, leaving a
        ' 0.2 gap between them.
        Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.Shape1.Top = 3.23!
        Me.Shape1.Width = 1.4!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.5!
        Me.Shape2.Left = 5.36!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 4.0!
        Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        ' Shape2 spans 3.21 to 3.71 vertically and 5.36 to 6.76 across, enclosing Label8 from
        ' 5.549 to 6.719.
        Me.Shape2.Top = 3.21!
        Me.Shape2.Width = 1.4!
        '
        'txt_address
        '
        Me.txt_address.Height = 0.2!
        Me.txt_address.Left = 4.545!
        Me.txt_address.MultiLine = False
        Me.txt_address.Name = "txt_address"
        ' This style has no text-align, so the address does not take the right alignment of the
        ' values above it, and MultiLine off keeps it on one line.
        Me.txt_address.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.txt_address.Text = "txt_address"
        ' Top 2.22 puts the address just under the route value, which ends at 1.931 + 0.2 = 2.131.
        Me.txt_address.Top = 2.22!
        Me.txt_address.Width = 2.101!
        '
        'Label8
        '
        Me.Label8.Height = 0.25!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.549!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.Label8.Text = "No Of Latrine"
        ' Label8 sits 3.417 - 3.21 = 0.207 below the top of Shape2.
        Me.Label8.Top = 3.417!
        ' Label8 and Label9 are 1.17 wide, like every caption in the two heading rows (Label11,
        ' Label12, Label14, Label15).
        Me.Label8.Width = 1.17!
        '
        'Label9
        '
        Me.Label9.Height = 0.25!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.954!
        ' MultiLine off keeps this caption on one line within its 1.17 width.
        Me.Label9.MultiLine = False
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.Label9.Text = "Price HH "
        Me.Label9.Top = 3.417!
        Me.Label9.Width = 1.17!
        '
        'txt_grand_total_amount
        '
        Me.txt_grand_total_amount.Height = 0.25!
        ' Left 4.504 and Width 1.785 put the grand total in the amount column shared with the
        ' Detail text boxes, ending at 6.289.
        Me.txt_grand_total_amount.Left = 4.504!
        Me.txt_grand_total_amount.MultiLine = False
        Me.txt_grand_total_amount.Name = "txt_grand_total_amount"
        Me.txt_grand_total_amount.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.txt_grand_total_amount.Text = "txt_grand_total_amount"
        ' Top 4.02 lies just below 4.0, where the vertical rules Line16, Line17 and Line18 begin.
        Me.txt_grand_total_amount.Top = 4.02!
        Me.txt_grand_total_amount.Width = 1.785!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        ' Label6 runs from 2.225 to 3.025 on the top line at 0.124, 0.25 before Label10 at 3.275.
        Me.Label6.Left = 2.225!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.Label6.Text = "Page No"
        Me.Label6.Top = 0.124!
        Me.Label6.Width = 0.7999997!
        '
        'txt_price
        '
        Me.txt_price.Height = 0.25!
        ' txt_price spans 4.479 to 5.004 at Top 3.53, within Shape1's horizontal extent of 3.76 to
        ' 5.16.
        Me.txt_price.Left = 4.479!
        Me.txt_price.MultiLine = False
        Me.txt_price.Name = "txt_price"
        Me.txt_price.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.txt_price.Text = "txt_price"
        Me.txt_price.Top = 3.53!
        Me.txt_price.Width = 0.5249998!
        '
        'txt_normal_latrine_rate
        '
        Me.txt_normal_latrine_rate.Height = 0.252!
        ' txt_normal_latrine_rate spans 4.041 to 4.535 on the same 3.53 row as txt_price.
        Me.txt_normal_latrine_rate.Left = 4.041!
        Me.txt_normal_latrine_rate.MultiLine = False
        Me.txt_normal_latrine_rate.Name = "txt_normal_latrine_rate"
        Me.txt_normal_latrine_rate.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.txt_normal_latrine_rate.Text = "txt_normal_latrine_rate"
        Me.txt_normal_latrine_rate.Top = 3.53!
        Me.txt_normal_latrine_rate.Width = 0.4940001!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        ' Label10 shares Top 0.124 with Label6 and is 0.35 wide, ending at 3.625.
        Me.Label10.Left = 3.275!
        Me.Label10.MultiLine = False
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        Me.Label10.Text = ". "
        Me.Label10.Top = 0.124!
        Me.Label10.Width = 0.3500004!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        ' Label7 shares Top 0.357 with txt_cylce_date. That box is in Detail, though, where Top is
        ' measured from the top of each detail row rather than from the page header.
        Me.Label7.Left = 3.575!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "color: Black; font-size: 10pt; font-weight: bold; font-family: ""Times New Roman"";" & _
    " "
        Me.Label7.Text = "Cycle Date"
        Me.Label7.Top = 0.357!
        Me.Label7.Width = 0.7999997!
        '
        'Label11
        '
        Me.Label11.Height = 0.25!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.979!
        Me.Label11.Name = "Label11"
        ' Label11, Label12, Label14 and Label15 use centered 11pt text, one point above the 10pt
        ' used by the captions near the top.
        Me.Label11.Style = "color: Black; font-size: 11pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: center"
        Me.Label11.Text = "Price"
        ' The second caption row at 3.785 is 0.368 below the first row at 3.417 (Label8, Label9,
        ' Label14).
        Me.Label11.Top = 3.785!
        Me.Label11.Width = 1.17!
        '
        'Label12
        '
        Me.Label12.Height = 0.25!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.549!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "color: Black; font-size: 11pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: center"
        Me.Label12.Text = "Total  Amount"
        Me.Label12.Top = 3.785!
        Me.Label12.Width = 1.17!
        '
        'Label14
        '
        Me.Label14.Height = 0.25!
        Me.Label14.HyperLink = Nothing
        ' Label14 and Label15 stack Hh over Rate at Left 2.875, each 1.17 wide like the other
        ' caption cells.
        Me.Label14.Left = 2.875!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "color: Black; font-size: 11pt; font-weight: bold; font-family: ""Times New Roman"";" & _
    " text-align: center"
        Me.Label14.Text = "Hh"
        Me.Label14.Top = 3.417!
        Me.Label14.Width = 1.17!
        '
        'Label15
        '
        Me.Label15.Height = 0.25!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.875!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "color: Black; font-size: 11pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: center"
        Me.Label15.Text = "Rate"
        Me.Label15.Top = 3.785!
        Me.Label15.Width = 1.17!
        '
        'CrossSectionBox1
        '
        Me.CrossSectionBox1.Bottom = 0.0!
        Me.CrossSectionBox1.Left = 0.0!
        ' Every cross-section piece and Line object in this layout uses LineWeight 1, so the frame
        ' and rules draw at one thickness.
        Me.CrossSectionBox1.LineWeight = 1.0!
        Me.CrossSectionBox1.Name = "CrossSectionBox1"
        ' Rounds the frame corners, as RoundingRadius 4 does for the heading boxes.
        Me.CrossSectionBox1.Radius = 8
        ' Right 6.96 is the frame width, which the dashed Line2 in the footer matches.
        Me.CrossSectionBox1.Right = 6.96!
        Me.CrossSectionBox1.Top = 0.0!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.0!
        ' The four cross-section lines split the frame into columns at x 2.947, 3.919, 5.574 and
        ' 6.89, giving widths of 0.972, 1.655 and 1.316 between them.
        Me.CrossSectionLine2.Left = 2.947!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        ' Each line starts at 3.21, Shape2's top, so the column dividers begin at the heading row
        ' rather than at the top of the frame.
        Me.CrossSectionLine2.Top = 3.21!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.0!
        ' x 3.919 is repeated by Line17, so moving one without the other splits the divider.
        Me.CrossSectionLine1.Left = 3.919!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 3.21!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0.0!
        ' x 5.574 is repeated by Line18 in Detail.
        Me.CrossSectionLine3.Left = 5.574!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 3.21!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 0.0!
        ' x 6.89 sits 0.07 inside the frame's right edge at 6.96.
        Me.CrossSectionLine4.Left = 6.89!
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 3.21!
        '
        'Line17
        '
        Me.Line17.Height = 4.01!
        Me.Line17.Left = 3.919!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 4.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 3.919!
        Me.Line17.X2 = 3.919!
        Me.Line17.Y1 = 4.0!
        Me.Line17.Y2 = 8.01!
        '
        'txt_cr_no
        '
        Me.txt_cr_no.Height = 0.2499997!
        Me.txt_cr_no.Left = 4.504!
        Me.txt_cr_no.MultiLine = False
        Me.txt_cr_no.Name = "txt_cr_no"
        Me.txt_cr_no.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; "
        ' The initial text is the caption-like CR No. rather than the field name.
        Me.txt_cr_no.Text = "CR No."
        ' txt_cr_no sits in the amount column at Left 4.504, Width 1.785, on the second caption
        ' row at 3.784.
        Me.txt_cr_no.Top = 3.784!
        Me.txt_cr_no.Width = 1.785!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        ' These seven controls go into Detail, which ActiveReports prints once for each record of
        ' the data source.
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txt_cylce_date, Me.Line16, Me.txt_different_latrine_rate, Me.Line18, Me.txt_one_month_total_amount, Me.txt_tank_capacity, Me.txt_hh})
        ' Each detail row is 0.6455 inches high before any shrinking.
        Me.Detail.Height = 0.6454999!
        Me.Detail.Name = "Detail"
        '
        'txt_cylce_date
        '
        Me.txt_cylce_date.CanGrow = False
        Me.txt_cylce_date.CanShrink = True
        Me.txt_cylce_date.Height = 0.2!
        ' Left 4.48 and Width 1.245 end the date at 5.725.
        Me.txt_cylce_date.Left = 4.48!
        Me.txt_cylce_date.Name = "txt_cylce_date"
        Me.txt_cylce_date.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.txt_cylce_date.Text = "txt_cylce_date"
        Me.txt_cylce_date.Top = 0.357!
        Me.txt_cylce_date.Width = 1.245!
        '
        'Line16
        '
        Me.Line16.Height = 4.01!
        ' Same vertical rule shape as Line17, on x 2.947 to match CrossSectionLine2.
        Me.Line16.Left = 2.947!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 4.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 2.947!
        Me.Line16.X2 = 2.947!
        Me.Line16.Y1 = 4.0!
        Me.Line16.Y2 = 8.01!
        '
        'txt_different_latrine_rate
        '
        Me.txt_different_latrine_rate.CanGrow = False
        Me.txt_different_latrine_rate.CanShrink = True
        Me.txt_different_latrine_rate.Height = 0.25!
        Me.txt_different_latrine_rate.Left = 5.199!
        Me.txt_different_latrine_rate.Name = "txt_different_latrine_rate"
        Me.txt_different_latrine_rate.Style = "color: Black; font-size: 10pt; font-weight: bold; font-family: ""Times New Roman"";" & _
    " "
        Me.txt_different_latrine_rate.Text = "txt_different_latrine_rate"
        Me.txt_different_latrine_rate.Top = 3.48!
        Me.txt_different_latrine_rate.Width = 0.105!
        '
        'Line18
        '
        Me.Line18.Height = 4.01!
        ' Same vertical rule shape as Line17, on x 5.574 to match CrossSectionLine3.
        Me.Line18.Left = 5.574!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 4.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 5.574!
        Me.Line18.X2 = 5.574!
        Me.Line18.Y1 = 4.0!
        Me.Line18.Y2 = 8.01!
        '
        'txt_one_month_total_amount
        '
        Me.txt_one_month_total_amount.CanGrow = False
        Me.txt_one_month_total_amount.CanShrink = True
        Me.txt_one_month_total_amount.Height = 0.25!
        ' Shares Left 4.504 and Width 1.785 with txt_tank_capacity, txt_cr_no and
        ' txt_grand_total_amount, so the amount column lines up from the header down through the
        ' rows.
        Me.txt_one_month_total_amount.Left = 4.504!
        Me.txt_one_month_total_amount.Name = "txt_one_month_total_amount"
        Me.txt_one_month_total_amount.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.txt_one_month_total_amount.Text = "txt_one_month_total_amount"
        ' Top 3.53 matches txt_hh, and txt_tank_capacity at 3.535 to within 0.005.
        Me.txt_one_month_total_amount.Top = 3.53!
        Me.txt_one_month_total_amount.Width = 1.785!
        '
        'txt_tank_capacity
        '
        Me.txt_tank_capacity.CanGrow = False
        Me.txt_tank_capacity.CanShrink = True
        Me.txt_tank_capacity.Height = 0.2!
        Me.txt_tank_capacity.Left = 4.504!
        Me.txt_tank_capacity.MultiLine = False
        Me.txt_tank_capacity.Name = "txt_tank_capacity"
        ' Right alignment keeps figures flush with the right edge of the 1.785 column.
        Me.txt_tank_capacity.Style = "ddo-font-vertical: none; font-weight: bold; font-family: ""Times New Roman""; tex" & _
    "t-align: right"
        Me.txt_tank_capacity.Text = "txt_tank_capacity"
        Me.txt_tank_capacity.Top = 3.535!
        Me.txt_tank_capacity.Width = 1.785!
        '
        'txt_hh
        '
        Me.txt_hh.CanGrow = False
        Me.txt_hh.CanShrink = True
        Me.txt_hh.Height = 0.254!
        ' txt_hh spans 2.972 to 3.866, inside the column between the rules at 2.947 and 3.919 with
        ' 0.025 and 0.053 to spare.
        Me.txt_hh.Left = 2.972!
        Me.txt_hh.Name = "txt_hh"
        Me.txt_hh.Style = "color: Black; ddo-char-set: 0; font-size: 10pt; font-weight: bold; font-family: ""T" & _
    "imes New Roman""; "
        Me.txt_hh.Text = "txt_hh"
        Me.txt_hh.Top = 3.53!
        Me.txt_hh.Width = 0.894!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label13, Me.txt_page_no, Me.Line1, Me.txt_user_name, Me.Picture1, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Line2})
        ' The footer is 0.25 inches high, and its text items sit at or near Top 0 with height 0.2.
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        ' Label13 runs from 6.926 to 6.926 + 0.75 = 7.676, exactly where txt_page_no begins.
        Me.Label13.Left = 6.926!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "color: Black; font-size: 8.5pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; "
        Me.Label13.Text = "Page No ."
        Me.Label13.Top = 0.0!
        Me.Label13.Width = 0.75!
        '
        'txt_page_no
        '
        Me.txt_page_no.CanGrow = False
        ' CanGrow off keeps the page number to its 0.2 height in the footer.
        Me.txt_page_no.Height = 0.2!
        Me.txt_page_no.Left = 7.676!
        Me.txt_page_no.MultiLine = False
        Me.txt_page_no.Name = "txt_page_no"
        ' 8.5pt matches the rest of the footer text.
        Me.txt_page_no.Style = "color: Black; font-size: 8.5pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: left"
        Me.txt_page_no.Text = "txt_page_no"
        Me.txt_page_no.Top = 0.0!
        ' The page number spans 7.676 to 8.751.
        Me.txt_page_no.Width = 1.075!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        ' Line1 is horizontal (Height 0), running from X1 6.901 to X2 6.901 + 3.15 = 10.051 at Y
        ' 0.282.
        Me.Line1.Left = 6.901!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2819996!
        Me.Line1.Width = 3.15!
        Me.Line1.X1 = 6.901!
        Me.Line1.X2 = 10.051!
        Me.Line1.Y1 = 0.2819996!
        Me.Line1.Y2 = 0.2819996!
        '
        'txt_user_name
        '
        Me.txt_user_name.Height = 0.2!
        Me.txt_user_name.HyperLink = Nothing
        Me.txt_user_name.Left = 7.701!
        Me.txt_user_name.Name = "txt_user_name"
        ' The silver background marks the user name field; it is 2.4 wide, the widest item in the
        ' footer.
        Me.txt_user_name.Style = "background-color: Silver; color: Black; font-size: 8.5pt; font-weight: bold; fon" & _
    "t-family: ""Times New Roman""; text-align: left"
        Me.txt_user_name.Text = "User"
        ' Top 0.04 sets the user name 0.04 below the other footer text at 0.
        Me.txt_user_name.Top = 0.04!
        Me.txt_user_name.Width = 2.4!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.6569999!
        ' The stream comes from this report's resources under the control's name, so the key and
        ' the name must stay in step.
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        ' Picture1 spans 0.09 to 0.09 + 3.491 = 3.581, leaving 0.019 before Label16 at 3.6.
        Me.Picture1.Left = 0.09!
        Me.Picture1.Name = "Picture1"
        ' Stretch fills the 3.491 by 0.657 box and does not keep the image's aspect ratio.
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Picture1.Top = 0.085!
        Me.Picture1.Width = 3.491!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        ' Footer labels 16 to 19 step by 0.7 (3.6, 4.3, 5.0, 5.7), and Label20 follows at 6.4, so
        ' each starts where the previous one ends. Label20 is 0.5 wide and ends at 6.9, just
        ' before Line1 at 6.901.
        Me.Label16.Left = 3.6!
        Me.Label16.Name = "Label16"
        ' Label16 and Label19 are not bold, while Label17, Label18 and Label20 are.
        Me.Label16.Style = "color: Black; font-size: 8.5pt; font-family: ""Times New Roman""; "
        Me.Label16.Text = "Label16"
        Me.Label16.Top = 0.0!
        Me.Label16.Width = 0.7!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.3!
        Me.Label17.Name = "Label17"
        ' Label17 and Label18 right-align, Label19 centers and Label20 left-aligns, each within
        ' its own 0.7 or 0.5 slot.
        Me.Label17.Style = "color: Black; font-size: 8.5pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: right"
        ' Label16 to Label19 start with their own names as text, which prints as is unless
        ' replaced.
        Me.Label17.Text = "Label17"
        Me.Label17.Top = 0.0!
        Me.Label17.Width = 0.7!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 5.0!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "color: Black; font-size: 8.5pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: right"
        Me.Label18.Text = "Label18"
        Me.Label18.Top = 0.0!
        ' Hidden, but it keeps its 5.0 to 5.7 slot in the step sequence, so showing it needs no
        ' layout change.
        Me.Label18.Visible = False
        Me.Label18.Width = 0.7!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.7!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "color: Black; font-size: 8.5pt; font-family: ""Times New Roman""; text-align: center"
        Me.Label19.Text = "Label19"
        Me.Label19.Top = 0.0!
        Me.Label19.Width = 0.7!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 6.4!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "color: Black; font-size: 8.5pt; font-weight: bold; font-family: ""Times New Roman""" & _
    "; text-align: left"
        ' Label20 is the only footer label with fixed wording, and it ends 0.801 left of
        ' txt_user_name at 7.701.
        Me.Label20.Text = "Printed By"
        Me.Label20.Top = 0.0!
        Me.Label20.Width = 0.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        ' Line2 is a dashed horizontal line at Y 8.0 from 0 to 6.96, the same width as the frame's
        ' Right.
        Me.Line2.Left = 0.0!
        Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 8.0!
        Me.Line2.Width = 6.96!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.96!
        Me.Line2.Y1 = 8.0!
        Me.Line2.Y2 = 8.0!
        '
        'InventoryReport
        '
        Me.MasterReport = False
        ' 8.27 by 11.69 inches is A4 turned to landscape.
        Me.PageSettings.PaperHeight = 8.27!
        Me.PageSettings.PaperWidth = 11.69!
        ' PrintWidth must hold the widest footer content. txt_user_name ends at 7.701 + 2.4 =
        ' 10.101 and Line1 at 6.901 + 3.15 = 10.051, so 10.11 leaves 0.009 to spare.
        Me.PrintWidth = 10.11!
        ' Sections go in as header, detail, footer. The cross-section box and lines start in the
        ' page header and need this page footer as their end point, so removing or reordering the
        ' footer affects them.
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        ' Normal is the base style. Heading1 to Heading3 name Normal as their parent and override
        ' only size, weight and, for Heading2, family and italics.
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
            "l; font-size: 10pt; color: Black; ddo-char-set: 186", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        ' EndInit follows the same order as BeginInit. The report closes only after every section
        ' and style rule has been added.
        CType(Me.txt_customer_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_account_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_account_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_cycle_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_route_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_grand_total_amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_price, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_normal_latrine_rate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_cr_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_cylce_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_different_latrine_rate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_one_month_total_amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_tank_capacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_hh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_page_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_user_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        ' Closing the report after all its controls mirrors its late BeginInit, so it finishes
        ' initializing after every control has.
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Each field is assigned once in BuildLayout. A new control needs a field here, a New line, a
    ''' BeginInit/EndInit pair, and a place in one section's Controls, or it never renders.
    ''' </summary>
    Friend WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. WithEvents lets methods in
    ''' this class handle their events with a Handles clause.
    ''' </summary>
    Friend WithEvents txt_customer_name As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_account_no As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_account_name As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_cycle_name As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_route_name As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_address As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txt_grand_total_amount sits in the page header, so it prints once per page rather than once
    ''' per row.
    ''' </summary>
    Friend WithEvents txt_grand_total_amount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_price As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_normal_latrine_rate As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Line17 is the header's vertical rule at 3.919, and Line16 and Line18 are its counterparts in
    ''' Detail.
    ''' </summary>
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents txt_cr_no As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Detail holds the row controls, and each of its text boxes can shrink but not grow.
    ''' </summary>
    Friend WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents txt_cylce_date As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents txt_different_latrine_rate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents txt_one_month_total_amount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_tank_capacity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txt_hh As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' PageFooter is also the end section for the header's cross-section box and lines.
    ''' </summary>
    Friend WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents txt_page_no As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' txt_user_name is typed as Label to match the Label created for it in BuildLayout. Changing
    ''' one alone stops that assignment from compiling.
    ''' </summary>
    Friend WithEvents txt_user_name As DataDynamics.ActiveReports.Label
End Class
