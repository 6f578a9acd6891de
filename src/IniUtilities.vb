' Provides module-level helpers for reading and writing keys in INI files through the Win32
' private-profile API, and for text, character-code, digit-to-text, date and image checks. The INI
' routines pass the section, key, value and file path straight to kernel32, and ReadIniValue lends
' a preallocated string as the output buffer. ParseDelimitedText is the largest routine: it splits
' a value on a delimiter and spells each digit through GetDigitText with a place suffix from a
' local table, then rewrites the result through substitution passes. The module holds no fields,
' so calls share no state and need no set order; ParseDelimitedText calling GetDigitText is the
' only call between these methods.
Imports Microsoft.VisualBasic

Module IniUtilities

#Region "Functions"

    ''' <summary>
    ''' The Unicode Declare binds to WritePrivateProfileStringW, whose four arguments are the
    ''' section, key, value and file path; a nonzero return means success.
    ''' </summary>
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" _
                                             (ByVal P1 As String, _
                                              ByVal P2 As String, _
                                              ByVal P3 As String, _
                                              ByVal P4 As String) As Integer
    ''' <summary>
    ''' GetPrivateProfileStringW takes the section, key, default, output buffer, buffer size in
    ''' characters and file path, and returns how many characters it copied, not counting the
    ''' terminating null.
    ''' </summary>
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" _
                                            (ByVal P1 As String, _
                                             ByVal P2 As String, _
                                             ByVal P3 As String, _
                                             ByVal P4 As String, _
                                             ByVal P5 As Integer, _
                                             ByVal P6 As String) As Integer

#End Region

    ''' <summary>
    ''' Under the Win32 contract, a Nothing KeyName removes the whole section and a Nothing Value
    ''' removes just the key.
    ''' </summary>
    Public Sub WriteIniValue(ByVal IniFile As String, ByVal IniHeader As String, ByVal KeyName As String, ByVal Value As String)
        Dim r As Integer = WritePrivateProfileString(IniHeader, KeyName, Value, IniFile)
    End Sub

    Public Function ReadIniValue(ByVal IniFile As String, ByVal IniHeader As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim r As Long
        ' Result is prefilled to a fixed length so it can serve as the buffer the API writes into.
        ' The size passed in the next call is read from this same string, so the buffer and the
        ' declared size agree.
        Dim Result As String = SentinelHolder035.Invoke(IntConstantProvider.GetInt(11128))
        r = GetPrivateProfileString(IniHeader, KeyName, DefaultValue, Result, DefaultValueHolder.Invoke(Result), IniFile)
        ' r holds the number of characters the API copied, which is the DefaultValue text when the
        ' key is missing. It is passed together with the buffer to PrintHelper35 to form the
        ' return value.
        Return PrintHelper35.Invoke(Result, CInt(r))
    End Function

    Public Function NormalizeText(ByVal Text As String) As String
        ' Because the text is upper-cased first, the replacements and the tail check below only
        ' ever see upper-case input.
        Text = UpperCaseConverter.Invoke(Text)
        ' Three nested replacements run innermost first. Each swaps a different resource string
        ' for the same replacement string, so afterwards all three forms read alike.
        Dim Result As String = ProtectedInstanceHolder040.Run(ProtectedInstanceHolder040.Run(ProtectedInstanceHolder040.Run(Text, ResourceStrings.GetString(23790), ResourceStrings.GetString(18872)), ResourceStrings.GetString(23811), ResourceStrings.GetString(18872)), ResourceStrings.GetString(23836), ResourceStrings.GetString(18872))
        ' The tail of Result is compared against that same replacement string, and the string is
        ' appended only when the comparison meets this test.
        If If(TextComparer.Invoke(RightSlicer.Invoke(Result, IntConstantProvider.GetInt(11132)), ResourceStrings.GetString(18872), IntConstantProvider.GetInt(11136) <> 0) = IntConstantProvider.GetInt(11140), 1, 0) = IntConstantProvider.GetInt(11144) Then Result = StringConcat.Invoke(Result, ResourceStrings.GetString(18872))
        Return Result
    End Function

#Region "Checks if the passed value is valid"

    ''' <summary>
    ''' Accepts a code inside an inclusive range bounded by two constants, or one of two further
    ''' codes. Each branch returns a fixed flag taken from the constant provider.
    ''' </summary>
    Public Function IsValidCharCode(ByVal CharCode As Integer) As Boolean
        Dim Code As Integer = CharCode
        ' Not (Code < low OrElse Code > high) is the inclusive range test. The If picks one of two
        ' constants, and that constant is tested against zero to give a Boolean.
        Dim Matched As Boolean = If(Not (Code < IntConstantProvider.GetInt(11148) OrElse Code > IntConstantProvider.GetInt(11152)), IntConstantProvider.GetInt(11160), IntConstantProvider.GetInt(11156)) <> 0
        If Matched Then
            Return IntConstantProvider.GetInt(11164) <> 0
        Else
            Matched = If(Not (Code <> IntConstantProvider.GetInt(11168) AndAlso Code <> IntConstantProvider.GetInt(11172)), IntConstantProvider.GetInt(11180), IntConstantProvider.GetInt(11176)) <> 0
            If Matched Then
                Return IntConstantProvider.GetInt(11184) <> 0
            Else
                Return IntConstantProvider.GetInt(11188) <> 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlike IsValidCharCode, a code inside the range leaves Result at its starting value. Outside
    ''' the range, one code is judged by searching Text for the delimiter that ParseDelimitedText
    ''' splits on. Two other codes keep the default, and any remaining code sets Result to a
    ''' different constant.
    ''' </summary>
    Public Function IsCharInSet(ByVal CharCode As Integer, ByVal Text As String) As Boolean
        Dim Result As Boolean = IntConstantProvider.GetInt(11192) <> 0
        Dim Code As Integer = CharCode
        Dim Matched As Boolean = If(Not (Code < IntConstantProvider.GetInt(11196) OrElse Code > IntConstantProvider.GetInt(11200)), IntConstantProvider.GetInt(11208), IntConstantProvider.GetInt(11204)) <> 0
        If Not Matched Then
            Matched = Code = IntConstantProvider.GetInt(11212)
            Dim Found As Boolean
            If Matched Then
                ' Searches Text for the delimiter using the given CompareMethod, then compares the
                ' returned value with a constant to decide Found.
                Found = SharedHolder017.Invoke(Text, ResourceStrings.GetString(23865), CType(IntConstantProvider.GetInt(11216), CompareMethod)) > IntConstantProvider.GetInt(11220)
                If Found Then Result = IntConstantProvider.GetInt(11224) <> 0
            Else
                ' The Not (a AndAlso b) form is true when Code equals either of the two constants.
                Found = If(Not (Code <> IntConstantProvider.GetInt(11228) AndAlso Code <> IntConstantProvider.GetInt(11232)), IntConstantProvider.GetInt(11240), IntConstantProvider.GetInt(11236)) <> 0
                If Not Found Then Result = IntConstantProvider.GetInt(11244) <> 0
            End If
        End If
        Return Result
    End Function

#End Region

    ''' <summary>
    ''' Builds a spelled-out form of Value one digit at a time. Each character that is kept becomes
    ''' GetDigitText's text plus a Places suffix chosen by its distance from the end of its group.
    ''' Text before the delimiter goes into Result, and text after it goes into SecondResult.
    ''' </summary>
    Public Function ParseDelimitedText(ByVal Value As String) As String
        Dim Parts As Object
        Dim Places() As String
        Dim IsShort As Boolean = IntConstantProvider.GetInt(11248) <> 0
        Dim Index, Upper As Byte
        Dim FirstPart, SecondPart, Result, SecondResult As String
        Dim Args() As Object
        Dim Found As Boolean
        ' A value whose SentinelHolder030 result is below the threshold is the IsShort case. Here
        ' a marker string is stripped from Value, and at the end IsShort decides whether the text
        ' gets a fixed prefix.
        Dim Check As Boolean = SentinelHolder030.Invoke(Value) < IntConstantProvider.GetNumber(11252)
        If Check Then
            IsShort = IntConstantProvider.GetInt(11260) <> 0
            Value = ProtectedInstanceHolder040.Run(Value, ResourceStrings.GetString(18884), "")
        End If
        Result = String.Empty
        SecondResult = ""
        ' Places maps a digit's distance from the end of its group to the suffix written after
        ' that digit's text. One slot is empty, and the string put in the last assigned slot is
        ' also appended after the leading group below.
        Places = StringArrayFactory.Create(IntConstantProvider.GetInt(11264))
        Places(IntConstantProvider.GetInt(11268)) = ""
        Places(IntConstantProvider.GetInt(11272)) = ResourceStrings.GetString(23868)
        Places(IntConstantProvider.GetInt(11276)) = ResourceStrings.GetString(23875)
        Places(IntConstantProvider.GetInt(11280)) = ResourceStrings.GetString(23884)
        Places(IntConstantProvider.GetInt(11284)) = ResourceStrings.GetString(23891)
        Places(IntConstantProvider.GetInt(11288)) = ResourceStrings.GetString(23902)
        Places(IntConstantProvider.GetInt(11292)) = ResourceStrings.GetString(23909)
        ' When Value contains the delimiter, it is split there and both pieces are fetched from
        ' Parts through late-bound indexing with Args. Otherwise the whole value becomes FirstPart
        ' and SecondPart comes from SharedHolder106.
        Check = If(SharedHolder017.Invoke(Value, ResourceStrings.GetString(23865), CType(IntConstantProvider.GetInt(11296), CompareMethod)) = IntConstantProvider.GetInt(11300), 1, 0) = IntConstantProvider.GetInt(11304)
        If Check Then
            Parts = DelimitedTextSplitter.Invoke(Value, ResourceStrings.GetString(23865), IntConstantProvider.GetInt(11308), CType(IntConstantProvider.GetInt(11312), CompareMethod))
            Args = ObjectArrayFactory.Create(IntConstantProvider.GetInt(11316))
            Args(IntConstantProvider.GetInt(11320)) = IntConstantProvider.GetInt(11324)
            ' The first piece goes through DoubleConverter before SentinelHolder080 turns it back
            ' into text, so FirstPart is a numeric rendering of the piece rather than its raw
            ' characters.
            FirstPart = SentinelHolder080.Invoke(DoubleConverter.Invoke(InstanceHolder054.Invoke(Parts, Args, StringArrayHolder.Names)))
            Args = ObjectArrayFactory.Create(IntConstantProvider.GetInt(11328))
            Args(IntConstantProvider.GetInt(11332)) = IntConstantProvider.GetInt(11336)
            SecondPart = SentinelHolder059.Invoke(InstanceHolder054.Invoke(Parts, Args, StringArrayHolder.Names))
        Else
            FirstPart = SentinelHolder080.Invoke(DbNullConverter.Invoke(Value))
            SecondPart = SharedHolder106.Invoke(IntConstantProvider.GetInt(11340))
        End If
        ' When FirstPart passes this length test, its leading characters are spelled as a separate
        ' group. Upper is the length minus a constant, and each position takes its suffix from
        ' Places(Upper - Index).
        Check = If(DefaultValueHolder.Invoke(FirstPart) < IntConstantProvider.GetInt(11344), 1, 0) = IntConstantProvider.GetInt(11348)
        If Check Then
            ' CByte throws OverflowException when the difference falls outside 0–255. Index is
            ' also a Byte, so it is bound to the same range.
            Upper = CByte(DefaultValueHolder.Invoke(FirstPart) - IntConstantProvider.GetInt(11352))
            For Index = IntConstantProvider.GetInt(11356) To Upper Step IntConstantProvider.GetInt(11380)
                ' Only characters that pass this numeric test add text. A character that fails
                ' adds neither its digit text nor its place suffix.
                Check = If(DbNullConverter.Invoke(Outline.Invoke(FirstPart, Index, IntConstantProvider.GetInt(11360))) = IntConstantProvider.GetNumber(11364), 1, 0) = IntConstantProvider.GetInt(11372)
                If Check Then Result = StringConcat.Invoke(Result, GetDigitText(SentinelHolder098.Invoke(Outline.Invoke(FirstPart, Index, IntConstantProvider.GetInt(11376)))), Places(Upper - Index))
            Next
            Result = StringConcat.Invoke(Result, ResourceStrings.GetString(23909))
        End If
        ' FirstPart is cut to a fixed-length right slice and left-trimmed, so the loop sees only
        ' the trailing group. The slot is the length minus Index; for example, if Index runs 1, 2,
        ' 3 over a length-3 slice, the slots are 2, 1, 0.
        FirstPart = LeftTrimmer.Run(RightSlicer.Invoke(FirstPart, IntConstantProvider.GetInt(11384)))
        For Index = IntConstantProvider.GetInt(11388) To DefaultValueHolder.Invoke(FirstPart) Step IntConstantProvider.GetInt(11412)
            Check = If(DbNullConverter.Invoke(Outline.Invoke(FirstPart, Index, IntConstantProvider.GetInt(11392))) = IntConstantProvider.GetNumber(11396), 1, 0) = IntConstantProvider.GetInt(11404)
            If Check Then Result = StringConcat.Invoke(Result, GetDigitText(SentinelHolder098.Invoke(Outline.Invoke(FirstPart, Index, IntConstantProvider.GetInt(11408)))), Places(DefaultValueHolder.Invoke(FirstPart) - Index))
        Next
        ' When the trailing group is longer than a constant and Result ends with the text
        ' GetDigitText gives for 1, that tail is dropped by taking a leading slice of Result, and
        ' another resource string is appended in its place. And evaluates both sides.
        Check = DefaultValueHolder.Invoke(FirstPart) > IntConstantProvider.GetInt(11416) And TextComparer.Invoke(RightSlicer.Invoke(Result, IntConstantProvider.GetInt(11420)), ResourceStrings.GetString(23918), IntConstantProvider.GetInt(11424) <> 0) = IntConstantProvider.GetInt(11428)
        If Check Then Result = StringConcat.Invoke(Outline.Invoke(Result, IntConstantProvider.GetInt(11432), DefaultValueHolder.Invoke(Result) - IntConstantProvider.GetInt(11436)), ResourceStrings.GetString(23929))
        ' SecondPart is spelled only when its numeric value passes this test.
        Check = If(DbNullConverter.Invoke(SecondPart) = IntConstantProvider.GetNumber(11440), 1, 0) = IntConstantProvider.GetInt(11448)
        If Check Then
            ' A SecondPart of the tested length gets one digit's text plus the string also held in
            ' Places. Longer ones use the same distance-from-end slot rule.
            Found = DefaultValueHolder.Invoke(SecondPart) = IntConstantProvider.GetInt(11452)
            If Found Then
                SecondResult = StringConcat.Invoke(SecondResult, GetDigitText(SentinelHolder098.Invoke(Outline.Invoke(SecondPart, IntConstantProvider.GetInt(11456), IntConstantProvider.GetInt(11460)))), ResourceStrings.GetString(23868))
            Else
                For Index = IntConstantProvider.GetInt(11464) To DefaultValueHolder.Invoke(SecondPart) Step IntConstantProvider.GetInt(11488)
                    Found = If(DbNullConverter.Invoke(Outline.Invoke(SecondPart, Index, IntConstantProvider.GetInt(11468))) = IntConstantProvider.GetNumber(11472), 1, 0) = IntConstantProvider.GetInt(11480)
                    If Found Then SecondResult = StringConcat.Invoke(SecondResult, GetDigitText(SentinelHolder098.Invoke(Outline.Invoke(SecondPart, Index, IntConstantProvider.GetInt(11484)))), Places(DefaultValueHolder.Invoke(SecondPart) - Index))
                Next
            End If
        End If
        ' An empty Result means no digit added any text, so it becomes GetDigitText's text for 0.
        Found = TextComparer.Invoke(Result, "", IntConstantProvider.GetInt(11492) <> 0) = IntConstantProvider.GetInt(11496)
        If Found Then Result = ResourceStrings.GetString(23938)
        Found = If(DbNullConverter.Invoke(SecondPart) = IntConstantProvider.GetNumber(11500), 1, 0) = IntConstantProvider.GetInt(11508)
        If Found Then
            ' InstanceHolder088 receives Result, a resource string, SecondResult and a closing
            ' resource string, and its return replaces Result. Without a spelled SecondPart, a
            ' different suffix is appended instead.
            Result = InstanceHolder088.Invoke(Result, ResourceStrings.GetString(2641), SecondResult, ResourceStrings.GetString(23949))
        Else
            Result = StringConcat.Invoke(Result, ResourceStrings.GetString(23962))
        End If
        ' Four substitution passes each take a find string, a replacement, a start, a count and a
        ' CompareMethod. They run in this order, so each pass sees the output of the earlier ones.
        Result = InstanceHolder123.Invoke(Result, ResourceStrings.GetString(23977), ResourceStrings.GetString(23868), IntConstantProvider.GetInt(11512), IntConstantProvider.GetInt(11516), CType(IntConstantProvider.GetInt(11520), CompareMethod))
        Result = InstanceHolder123.Invoke(Result, ResourceStrings.GetString(23994), ResourceStrings.GetString(24011), IntConstantProvider.GetInt(11524), IntConstantProvider.GetInt(11528), CType(IntConstantProvider.GetInt(11532), CompareMethod))
        Result = InstanceHolder123.Invoke(Result, ResourceStrings.GetString(24026), ResourceStrings.GetString(24039), IntConstantProvider.GetInt(11536), IntConstantProvider.GetInt(11540), CType(IntConstantProvider.GetInt(11544), CompareMethod))
        Result = InstanceHolder123.Invoke(Result, ResourceStrings.GetString(24052), ResourceStrings.GetString(24071), IntConstantProvider.GetInt(11548), IntConstantProvider.GetInt(11552), CType(IntConstantProvider.GetInt(11556), CompareMethod))
        ' A result that is just the suffix gains the zero-digit text in front.
        Found = TextComparer.Invoke(Result, ResourceStrings.GetString(23962), IntConstantProvider.GetInt(11560) <> 0) = IntConstantProvider.GetInt(11564)
        If Found Then Result = StringConcat.Invoke(ResourceStrings.GetString(23938), Result)
        ' IsShort, set at the start, decides whether the text is returned as it is or with a fixed
        ' resource string in front.
        Found = If(IsShort, 1, 0) = IntConstantProvider.GetInt(11568)
        If Found Then
            Return Result
        Else
            Return StringConcat.Invoke(ResourceStrings.GetString(24088), Result)
        End If
    End Function

    ''' <summary>
    ''' Maps 0 through 9 to their text. Any other byte falls through the Select and yields
    ''' String.Empty, which adds nothing when ParseDelimitedText concatenates it.
    ''' </summary>
    Public Function GetDigitText(ByVal Digit As Byte) As String
        Dim Result As String = String.Empty
        Select Case Digit
            Case 0 : Result = ResourceStrings.GetString(23938)
            Case 1 : Result = ResourceStrings.GetString(23918)
            Case 2 : Result = ResourceStrings.GetString(24097)
            Case 3 : Result = ResourceStrings.GetString(24104)
            Case 4 : Result = ResourceStrings.GetString(24111)
            Case 5 : Result = ResourceStrings.GetString(24118)
            Case 6 : Result = ResourceStrings.GetString(24125)
            Case 7 : Result = ResourceStrings.GetString(24130)
            Case 8 : Result = ResourceStrings.GetString(24139)
            Case 9 : Result = ResourceStrings.GetString(24146)
        End Select
        Return Result
    End Function

#Region "IF Image is invalid"

    ''' <summary>
    ''' Loads the file at pic through PrintHelper31 and disposes it at once, so only loadability is
    ''' tested and no image is kept. Only an OutOfMemoryException yields the failure flag; any other
    ''' exception type propagates to the caller.
    ''' </summary>
    Public Function IsValidImageFile(ByVal pic As String) As Boolean
        Try
            Dim imgdata As Image = PrintHelper31.Execute(pic)
            imgdata.Dispose()
        Catch ex As OutOfMemoryException
            Return IntConstantProvider.GetInt(11572) <> 0
        End Try
        Return IntConstantProvider.GetInt(11576) <> 0
    End Function

#End Region

    ''' <summary>
    ''' Adds a fixed offset to the value YearReader reads from dt. That number, converted by
    ''' InstanceHolder125, is appended after dt formatted with a resource format string.
    ''' </summary>
    Public Function FormatDateText(ByVal dt As Date) As String
        Dim DayNumber As Integer = YearReader.Invoke(dt) + IntConstantProvider.GetInt(11580)
        Return StringConcat.Invoke(SharedHolder067.Invoke(dt, ResourceStrings.GetString(24155)), InstanceHolder125.Invoke(DayNumber))
    End Function

#Region "Get the date from the Month/Day/Year column"

    ''' <summary>
    ''' Expects separated fields with the day, month and year at three fixed positions. The Throw
    ''' for a wrong field count lands in this same Try, so a bad count ends like any parse failure:
    ''' a message box and the fallback date from SharedHolder035.
    ''' </summary>
    Public Function ParseDateText(ByVal MonthYear As String) As Date
        Dim result As Date
        '
        '*** Declare the variables
        '
        Dim intDay As Integer
        Dim intActualYear As Integer
        Dim intMonth As Integer
        Dim buffer() As String
        Dim intYear As Integer
        Dim separators() As Char
        Dim parsedDate As Date = Nothing
        Try
            '
            '*** Get the date from the column
            '
            separators = CharArrayFactory.Create(IntConstantProvider.GetInt(11584))
            ' The separator array holds one character, taken from the constant provider.
            separators(IntConstantProvider.GetInt(11588)) = ChrW(IntConstantProvider.GetInt(11592))
            buffer = StringSplitter.Run(MonthYear, separators)
            '
            '*** Check the buffer
            '
            If If(CInt(ArrayLengthReader.GetLength(buffer)) = IntConstantProvider.GetInt(11596), 1, 0) = IntConstantProvider.GetInt(11600) Then
                Throw SharedHolder068.Invoke(ResourceStrings.GetString(24168))
            End If
            '
            '*** Initialize the values
            '
            intDay = SentinelHolder101.Invoke(buffer(IntConstantProvider.GetInt(11604)))
            intMonth = SentinelHolder101.Invoke(buffer(IntConstantProvider.GetInt(11608)))
            intYear = SentinelHolder101.Invoke(buffer(IntConstantProvider.GetInt(11612)))
            ' The parsed year is shifted by subtracting a fixed offset before the date is built.
            intActualYear = intYear - IntConstantProvider.GetInt(11616)
            '
            '*** Get the date value
            '
            SharedHolder113.Invoke(parsedDate, intActualYear, intMonth, intDay)
            result = parsedDate
        Catch ex As Exception
            Dim r As DialogResult = MessageBoxPresenter.Invoke(ResourceStrings.GetString(24207))
            result = SharedHolder035.Invoke()
        End Try
        Return result
    End Function

#End Region

    ''' <summary>
    ''' Takes the month of PrintHelper05's date and subtracts a constant. CByte throws
    ''' OverflowException if the difference falls outside 0–255.
    ''' </summary>
    Public Function GetMonthIndex() As Byte
        Dim DayValue As Integer
        Dim Today As Date = PrintHelper05.Invoke()
        DayValue = MonthReader.Invoke(Today)
        Return CByte(DayValue - IntConstantProvider.GetInt(11620))
    End Function

    ''' <summary>
    ''' Returns the current year shifted by a constant and formatted with a resource format string,
    ''' or an empty string if any step throws.
    ''' </summary>
    Public Function GetCurrentYearText() As String
        Dim Result As String
        Dim DayNumber, Offset As Integer
        Try
            Dim Today As Date = PrintHelper05.Invoke()
            DayNumber = YearReader.Invoke(Today)
            Offset = DayNumber + IntConstantProvider.GetInt(11624)
            Result = SharedHolder082.Invoke(Offset, ResourceStrings.GetString(18076))
        Catch ex As Exception
            Result = ""
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Compares the numeric conversion of Text with a constant and returns one of two fixed flags.
    ''' </summary>
    Public Function IsEmptyText(ByVal Text As String) As Boolean
        If DbNullConverter.Invoke(Text) = IntConstantProvider.GetNumber(11628) Then
            Return IntConstantProvider.GetInt(11636) <> 0
        Else
            Return IntConstantProvider.GetInt(11640) <> 0
        End If
    End Function

    ''' <summary>
    ''' Maps True and False to two constant byte values.
    ''' </summary>
    Public Function BoolToByte(ByVal Value As Boolean) As Byte
        If Value Then
            Return CByte(IntConstantProvider.GetInt(11644))
        Else
            Return CByte(IntConstantProvider.GetInt(11648))
        End If
    End Function

End Module
