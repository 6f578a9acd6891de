Imports DevExpress.XtraEditors
Imports System.Data.SQLite

Partial Public NotInheritable Class EntryForm
    Inherits XtraForm

    ''' <summary>
    ''' When the key code read from the event equals the constant, the event goes to Reporter with a
    ''' flag and resource string 3230 is run through SharedHolder085. The key handlers in the charge
    ''' code pass that same string to SendKeys.Send after marking Enter handled. Other keys pass
    ''' through untouched.
    ''' </summary>
    Private Sub HandleFirstFieldKeyDown(sender As Object, e As KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(2364) Then
            Reporter.Invoke(e, IntConstantProvider.GetValue(2368) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as HandleFirstFieldKeyDown but is compared against its own constants, so
    ''' the two can be changed separately.
    ''' </summary>
    Private Sub HandleSecondFieldKeyDown(sender As Object, e As KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(2372) Then
            Reporter.Invoke(e, IntConstantProvider.GetValue(2376) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub

    ''' <summary>
    ''' This is the KeyPress counterpart of the KeyDown handlers: the typed character is turned into
    ''' a code and compared with a constant. Unlike HandleThirdFieldKeyPress, other characters are
    ''' not filtered here.
    ''' </summary>
    Private Sub HandleFirstFieldKeyPress(sender As Object, e As KeyPressEventArgs)
        If CharCodeConverter.Run(KeyCharReader.Invoke(e)) = IntConstantProvider.GetValue(2380) Then
            SentinelHolder062.Invoke(e, IntConstantProvider.GetValue(2384) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as HandleFirstFieldKeyPress, with its own constants.
    ''' </summary>
    Private Sub HandleSecondFieldKeyPress(sender As Object, e As KeyPressEventArgs)
        If CharCodeConverter.Run(KeyCharReader.Invoke(e)) = IntConstantProvider.GetValue(2388) Then
            SentinelHolder062.Invoke(e, IntConstantProvider.GetValue(2392) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub

    ''' <summary>
    ''' Restyles the amount box each time the fixed-charge box changes. Both branches mirror the
    ''' ones in ResetFields and LoadRecords, so keep all three in step when changing colours or
    ''' flags. The ticked branch also moves focus to the amount box so it can be typed in.
    ''' </summary>
    Private Sub UpdateControlStates(sender As Object, e As EventArgs)
        If CheckedReader.Invoke(chkFixedCharge) Then
            SharedHolder083.Invoke(txtAmount, IntConstantProvider.GetValue(2396) <> 0)
            ReadOnlySetter.Invoke(txtAmount, IntConstantProvider.GetValue(2400) <> 0)
            ProtectedInstanceHolder109.Invoke(txtAmount, WhiteColorProvider.Run())
            ProtectedInstanceHolder066.Invoke(txtAmount, SentinelHolder069.Run())
            Tuner.Invoke(txtAmount, IntConstantProvider.GetValue(2404) <> 0)
            ExportHelper18.Invoke(txtAmount)
        Else
            SharedHolder083.Invoke(txtAmount, IntConstantProvider.GetValue(2408) <> 0)
            ReadOnlySetter.Invoke(txtAmount, IntConstantProvider.GetValue(2412) <> 0)
            Tuner.Invoke(txtAmount, IntConstantProvider.GetValue(2416) <> 0)
            ProtectedInstanceHolder109.Invoke(txtAmount, PrintHelper03.Run())
            ProtectedInstanceHolder066.Invoke(txtAmount, ReadOnlyForeColorProvider.Run())
            ' With the box cleared, CalculateCharge takes usage from the two readings and rewrites
            ' both usage and amount. An amount typed while the box was ticked is therefore
            ' replaced. Its return value is ignored, as it is elsewhere.
            CalculateCharge()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the other KeyDown handlers, with its own constants.
    ''' </summary>
    Private Sub HandleThirdFieldKeyDown(sender As Object, e As KeyEventArgs)
        If CInt(KeyEventReader.Invoke(e)) = IntConstantProvider.GetValue(2420) Then
            Reporter.Invoke(e, IntConstantProvider.GetValue(2424) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
        End If
    End Sub

    Private Sub HandleThirdFieldKeyPress(sender As Object, e As KeyPressEventArgs)
        Dim isMatch As Boolean = CharCodeConverter.Run(KeyCharReader.Invoke(e)) = IntConstantProvider.GetValue(2428)
        If isMatch Then
            SentinelHolder062.Invoke(e, IntConstantProvider.GetValue(2432) <> 0)
            SharedHolder085.Run(ResourceStrings.GetString(3230))
            ' The check state becomes 1 or 0 and is compared with a constant. Only a match
            ' recomputes the charge, so in the other state the key leaves the typed amount as it
            ' is.
            isMatch = If(CheckedReader.Invoke(chkFixedCharge), 1, 0) = IntConstantProvider.GetValue(2436)
            If isMatch Then
                CalculateCharge()
            End If
        Else
            ' Any other character is filtered by IsCharInSet against the amount box's current
            ' text. This is the same test the reading and rate key handlers assign to e.Handled.
            SentinelHolder062.Invoke(e, IniUtilities.IsCharInSet(CharCodeConverter.Run(KeyCharReader.Invoke(e)), ExportHelper07.Invoke(txtAmount)))
        End If
    End Sub

    ''' <summary>
    ''' Checks the meter code first, then, for a name that passes the name test, looks for an
    ''' existing record with that name. SaveUserToDatabase runs only when neither check stops it.
    ''' HandleKeyDown also calls this directly, passing its key event as e.
    ''' </summary>
    Private Sub SaveUser(sender As Object, e As EventArgs)
        Dim nameBox As TextBox
        Dim args As Object()
        Dim copyBack As Boolean()
        ' Or is used rather than OrElse, so all three tests on the meter code text always run, and
        ' any one being true blocks the save.
        Dim condition As Boolean = TextComparer.Invoke(ExportHelper07.Invoke(txtMeterCode), "", IntConstantProvider.GetValue(2440) <> 0) = IntConstantProvider.GetValue(2444) Or InstanceHolder131.Run(ExportHelper07.Invoke(txtMeterCode)) Or TextLengthReader.Invoke(ExportHelper07.Invoke(txtMeterCode)) = IntConstantProvider.GetValue(2448)
        If condition Then
            MessageBoxes.Run(ResourceStrings.GetString(3241), ResourceStrings.GetString(3322), CType(IntConstantProvider.GetValue(2452), MessageBoxButtons), CType(IntConstantProvider.GetValue(2456), MessageBoxIcon))
            ' Nothing is written, and focus returns to the meter code box so the code can be
            ' corrected.
            ExportHelper18.Invoke(txtMeterCode)
        Else
            ' Taken before the call by name below, because that call may write a changed value
            ' back into the name box.
            Dim normalizedName As String = UpperCaseConverter.Invoke(ExportHelper07.Invoke(txtConsumerName))
            ' A member of the Visual Basic Strings type, named by resource string 3345, is called
            ' by name with the consumer name text placed in the argument array.
            Dim stringsType As Type = InstanceHolder030.Invoke(VisualBasicStringsTypeAccess.GetHandle())
            Dim memberName As String = ResourceStrings.GetString(3345)
            args = ObjectArrayFactory.Create(IntConstantProvider.GetValue(2460))
            Dim argIndex As Integer = IntConstantProvider.GetValue(2464)
            nameBox = txtConsumerName
            args(argIndex) = HandlerOwnerResolver.Run(ExportHelper07.Invoke(nameBox))
            ' copyBack marks which arguments the call may write back. When it reports the argument
            ' as written back, the name box takes that value.
            copyBack = BoolArrayFactory.Create(IntConstantProvider.GetValue(2468))
            copyBack(IntConstantProvider.GetValue(2472)) = IntConstantProvider.GetValue(2476) <> 0
            Dim callResult As Object = SharedHolder114.Run(Nothing, stringsType, memberName, args, Nothing, Nothing, copyBack)
            If copyBack(IntConstantProvider.GetValue(2480)) Then
                SharedHolder084.Invoke(nameBox, HandlerOwnerResolver.Run(args(IntConstantProvider.GetValue(2484))))
            End If
            ' The call's result is compared with the upper-cased name. The duplicate lookup runs
            ' only when that comparison holds; otherwise the entry is saved without it.
            condition = PrintHelper04.Run(normalizedName, callResult, IntConstantProvider.GetValue(2488) <> 0)
            If condition Then
                ' The typed name is bound as @name, joined into the query's quoted text, so a quote
                ' in it stays part of the name.
                SqliteDatabase.PendingText = StringConcat.Invoke(ResourceStrings.GetString(3356), "' || @name || '", ResourceStrings.GetString(3516))
                ' The lookup uses the name with leading spaces removed, so a name typed with
                ' leading spaces finds the same record as one typed without them.
                condition = SqliteDatabase.RecordExists(SqliteDatabase.PendingText, LeftTrimmer.Run(ExportHelper07.Invoke(txtConsumerName)))
                If condition Then
                    ' An existing record with this name stops the save: a warning is shown, focus
                    ' goes to the name box, and Return skips SaveUserToDatabase.
                    MessageBoxes.Run(ResourceStrings.GetString(3519), ResourceStrings.GetString(3322), CType(IntConstantProvider.GetValue(2492), MessageBoxButtons), CType(IntConstantProvider.GetValue(2496), MessageBoxIcon))
                    ExportHelper18.Invoke(txtConsumerName)
                    Return
                End If
            End If
            ' Reached both when no duplicate was found and when the name test skipped the lookup.
            SaveUserToDatabase()
        End If
    End Sub

    ''' <summary>
    ''' Writes the form's fields through one parameterised command, then closes the form. There is
    ''' no Catch, so a database error escapes to SaveUser's caller and the closing steps at the end
    ''' do not run.
    ''' </summary>
    Private Sub SaveUserToDatabase()
        Dim commandText As String = String.Empty
        Dim connection As SQLiteConnection
        Dim command As SQLiteCommand = Nothing
        Dim parameters As SQLiteParameterCollection
        ' _isConfigured is set in OnFormLoad. When it is True, the form opened empty through
        ' ResetFields, so a fresh meter number is read by a scalar query and one command text is
        ' used. Otherwise _meterNumber still holds the value read from the main form's focused
        ' row, and the other command text is used.
        Dim flag As Boolean = _isConfigured
        If flag Then
            _meterNumber = SqliteDatabase.ScalarInt64(ResourceStrings.GetString(3620))
            commandText = ResourceStrings.GetString(3725)
        Else
            commandText = ResourceStrings.GetString(4471)
        End If
        ' Opened before the Try, so a failure to open escapes at once and leaves nothing for the
        ' Finally blocks to dispose.
        connection = ConnectionFactory.Run(SqliteDatabase.OpenConnection(SqliteDatabase.DatabasePath))
        Try
            command = CommandFactory.Run(commandText, connection)
            Try
                parameters = ProtectedInstanceHolder099.Invoke(command)
                ' Every field goes in as a parameter. Text fields pass through Parser, while
                ' readings, usage, rate and amount pass through DbNullConverter. The fixed-charge
                ' box becomes one of two constants, and the arrears and paid boxes become bytes
                ' from BoolToByte.
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5249), _meterNumber)
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5272), Parser.Invoke(ExportHelper07.Invoke(txtMeterCode)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5299), Parser.Invoke(ExportHelper07.Invoke(txtConsumerName)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5320), Parser.Invoke(ExportHelper07.Invoke(txtAddress)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5337), DbNullConverter.Run(ExportHelper07.Invoke(txtOldReading)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5358), DbNullConverter.Run(ExportHelper07.Invoke(txtNewReading)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5377), DbNullConverter.Run(ExportHelper07.Invoke(txtUsage)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5398), DbNullConverter.Run(ExportHelper07.Invoke(txtUnitPrice)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5419), If(CheckedReader.Invoke(chkFixedCharge), IntConstantProvider.GetValue(2504), IntConstantProvider.GetValue(2500)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5444), IniUtilities.BoolToByte(CheckedReader.Invoke(chkArrears)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5467), DbNullConverter.Run(ExportHelper07.Invoke(txtAmount)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5486), IniUtilities.FormatDateText(DateValueReader.Invoke(dtpBillDate)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5511), Parser.Invoke(ExportHelper07.Invoke(txtRemarks)))
                ParameterAdder.Invoke(parameters, ResourceStrings.GetString(5530), IniUtilities.BoolToByte(CheckedReader.Invoke(chkPaid)))
                parameters = SharedHolder003.Parameters
                ' The affected-row count returned here is ignored, so a command that changes no
                ' row still leads to the form closing.
                ExportHelper31.Invoke(command)
            Finally
                ' Disposal is decided inside Finally, so it is reached when adding a parameter or
                ' executing throws, as well as on success.
                flag = If(command Is CommandHolder069.Command, 1, 0) = IntConstantProvider.GetValue(2508)
                If flag Then ComponentDisposer.Invoke(command)
            End Try
        Finally
            flag = If(connection Is SQLiteConnectionHolder.SqlConnection, 1, 0) = IntConstantProvider.GetValue(2512)
            If flag Then ComponentDisposer.Invoke(connection)
        End Try
        ' After a save, the splash form is passed to DialogShower, and the form is then closed
        ' with the same call the Cancel button uses.
        DialogShower.Invoke(My.Forms.SplashForm2)
        SentinelHolder056.Invoke(Me)
    End Sub

End Class
