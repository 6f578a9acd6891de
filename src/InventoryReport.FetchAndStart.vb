' Drives an ActiveReports report's data loop and start-up state. The FetchData handler steps a
' record id on each fetch and, by comparing it with PrintSettings.MaxRecords, sets the end-of-data
' flag through FetchControl. The ReportStart handler either resets or steps an item counter. Both
' handlers take every step size, threshold and flag value from IntConstantProvider, so the actual
' bounds depend on what that provider returns.
Partial Public NotInheritable Class InventoryReport
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Layout controls of the report; WithEvents lets handlers bind to their events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label16 As DataDynamics.ActiveReports.Label
    Private WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
    Private WithEvents Label17 As DataDynamics.ActiveReports.Label
    Private WithEvents CrossSectionLine1 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents CrossSectionLine2 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents CrossSectionLine3 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents CrossSectionLine4 As DataDynamics.ActiveReports.CrossSectionLine
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Label18 As DataDynamics.ActiveReports.Label
    Private WithEvents Label19 As DataDynamics.ActiveReports.Label
    Private WithEvents Label20 As DataDynamics.ActiveReports.Label
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Label21 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox12 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Private WithEvents TextBox13 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox14 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox15 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox


    ''' <summary>
    ''' The engine raises this before each record; its only effect on the engine is the end-of-data
    ''' flag set on e, and _currentRecordId grows with every call.
    ''' </summary>
    Private Sub HandleFetch(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' The id is stepped before it is tested, so each comparison sees the stepped value.
        _currentRecordId += IntConstantProvider.GetValue(14572)
        ' The inner If turns the comparison into 1 or 0 so it can be matched against a provider
        ' value; for example, with _currentRecordId 3 and MaxRecords 10 it yields 1, and the first
        ' branch runs only if GetValue(14576) returns 1.
        If If(_currentRecordId < PrintSettings.MaxRecords, 1, 0) = IntConstantProvider.GetValue(14576) Then
            ' The flag passed is whether this provider value is nonzero, so which branch ends the
            ' data depends on the provider's values.
            FetchControl.SetEndOfData(e, IntConstantProvider.GetValue(14580) <> 0)
        Else
            ' Same call with a different provider value, letting the two branches signal different
            ' end-of-data states.
            FetchControl.SetEndOfData(e, IntConstantProvider.GetValue(14584) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Runs at the start of each report run and either resets _itemCount or steps it, so the
    ''' counter carries over between runs instead of starting fresh each time.
    ''' </summary>
    Private Sub HandleReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Same 1-or-0 pattern: with _itemCount 0 and GetValue(14588) returning 5, the inner If
        ' yields 1, and the reset branch runs only if GetValue(14592) also returns 1.
        If If(_itemCount < IntConstantProvider.GetValue(14588), 1, 0) = IntConstantProvider.GetValue(14592) Then
            ' Overwrites the counter, discarding whatever it held before.
            _itemCount = IntConstantProvider.GetValue(14596)
        Else
            ' Adds to the existing value, so the outcome depends on what _itemCount held before
            ' this event.
            _itemCount += IntConstantProvider.GetValue(14600)
        End If
    End Sub


End Class
