' Lets the user choose, load and clear a side image shown in pctSide, and tidies keyboard entry
' and the number in txtField10. OnBrowseClick accepts a chosen file only after an image check, a
' 200 KB limit and a 1024 x 768 limit, then records its full path in _cachedTextTwo and
' _cachedTextThree. SetImageFromPath loads a path placed after SqliteDatabase.ConnectionTag, or
' shows NoImage.png and empties both fields. ExtractFileName later copies the file in
' _cachedTextTwo beside ConnectionTag and returns its bare name. OnClearClick empties only
' _cachedTextTwo, so _cachedTextThree still holds the last loaded path.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public NotInheritable Class BillingSettingsForm
    Inherits XtraForm

    ''' <summary>
    ''' Path of the pending image, which ExtractFileName reads; browsing and loading set it, and
    ''' clearing and ExtractFileName empty it.
    ''' </summary>
    Dim _cachedTextTwo As String
    ''' <summary>
    ''' Last chosen or loaded path; OnClearClick only acts when it is non-empty, and never empties
    ''' it.
    ''' </summary>
    Dim _cachedTextThree As String
    ''' <summary>
    ''' Opened by each call to SetImageFromPath and closed before that call returns.
    ''' </summary>
    Dim _imageStream As Stream

    ''' <summary>
    ''' When a check fails, a message is shown and the sub exits before either field changes, so the
    ''' earlier picture and paths stay.
    ''' </summary>
    Private Sub OnBrowseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Openfiles = New OpenFileDialog()
        Dim myImage As Image
        Dim fileInfo As FileInfo
        With Openfiles
            .Title = "Select Image"
            .Filter = "Allowable File (*.jpg;*.bmp;*.png)|*.jpg;*.bmp;*.png"
            .FilterIndex = 1
            .Multiselect = False
        End With
        If Openfiles.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sizeParts() As String
            If Not IniUtilities.IsValidImageFile(Openfiles.FileName) Then
                Dim msgInvalid As DialogResult = MessageBox.Show("The selected file is not a valid image.", "Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            fileInfo = New FileInfo(Openfiles.FileName)
            ' The division is floating point: 204,800 bytes gives exactly 200 and passes, while
            ' 204,900 gives about 200.1 and is rejected.
            If fileInfo.Length / 1024 > 200 Then
                Dim msg As DialogResult = MessageBox.Show("The file is over " & Format(fileInfo.Length / 1024, "#,##0") & " KB!", "Notifications", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Loaded only to read the width and height.
            myImage = Image.FromFile(Openfiles.FileName)
            ' The image is rejected when either side is too large, so 1600 x 600 is rejected too.
            If myImage.Width > 1024 Or myImage.Height > 768 Then
                sizeParts = New String(4) {}
                sizeParts(0) = "The image is "
                sizeParts(1) = Format(myImage.Width, "#,##0")
                sizeParts(2) = " x "
                sizeParts(3) = Format(myImage.Height, "#,##0")
                sizeParts(4) = " pixels. Please choose a smaller image."
                myImage.Dispose()
                Dim msgSize As DialogResult = MessageBox.Show(String.Concat(sizeParts), "Notifications", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myImage.Dispose()
            _cachedTextTwo = Openfiles.FileName
            _cachedTextThree = _cachedTextTwo
            pctSide.Image = Image.FromFile(_cachedTextTwo)
        End If
    End Sub

    ''' <summary>
    ''' The path is trimmed and placed after ConnectionTag, so " logo.png " is read as ConnectionTag
    ''' &amp; "logo.png"; a blank or whitespace-only path shows NoImage.png.
    ''' </summary>
    Public Sub SetImageFromPath(ByVal vImagePath As String)
        Dim myImage As Image
        If Trim(vImagePath) <> "" Then
            If File.Exists(SqliteDatabase.ConnectionTag & Trim(vImagePath)) Then
                _imageStream = File.OpenRead(SqliteDatabase.ConnectionTag & Trim(vImagePath))
                myImage = Image.FromStream(_imageStream)
                ' The picture gets a Bitmap copy, so the stream can be closed below.
                pctSide.Image = New Bitmap(myImage)
                _cachedTextThree = SqliteDatabase.ConnectionTag & Trim(vImagePath)
                _cachedTextTwo = _cachedTextThree
            Else
                ' With both fields empty, a later ExtractFileName returns "" because splitting ""
                ' gives one empty part.
                _imageStream = File.OpenRead(SqliteDatabase.ConnectionTag & "\Images\NoImage.png")
                myImage = Image.FromStream(_imageStream)
                pctSide.Image = New Bitmap(myImage)
                _cachedTextThree = ""
                _cachedTextTwo = ""
            End If
        Else
            _imageStream = File.OpenRead(SqliteDatabase.ConnectionTag & "\Images\NoImage.png")
            myImage = Image.FromStream(_imageStream)
            pctSide.Image = New Bitmap(myImage)
            _cachedTextThree = ""
            _cachedTextTwo = ""
        End If
        ' Every branch above opens _imageStream and loads myImage. The picture shows a copy that
        ' doesn't need the stream, so the image and the stream can be closed.
        myImage.Dispose()
        _imageStream.Close()
    End Sub

    Private Sub OnClearClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing compares equal to "" here, so an unset field also skips the reset to
        ' Default.png.
        If _cachedTextThree = "" Or Len(_cachedTextThree) = 0 Then
        Else
            pctSide.Image = Image.FromFile(SqliteDatabase.ConnectionTag & "\Images\Default.png")
            _cachedTextTwo = ""
        End If
    End Sub

    ''' <summary>
    ''' The name is the last part after "\": "C:\Pics\logo.png" gives "logo.png". The copy runs only
    ''' if the source exists, the target path differs ignoring case, and no file of that name is
    ''' already there, so an existing target is kept.
    ''' </summary>
    Private Function ExtractFileName() As String
        Dim Arr() As String
        Dim AGetFileName As String
        Arr = Split(_cachedTextTwo, "\")
        AGetFileName = Arr(UBound(Arr))
        Try
            If File.Exists(_cachedTextTwo) Then
                If UCase(SqliteDatabase.ConnectionTag & AGetFileName) <> UCase(_cachedTextTwo) Then
                    If Not File.Exists(SqliteDatabase.ConnectionTag & AGetFileName) Then
                        File.Copy(_cachedTextTwo, SqliteDatabase.ConnectionTag & AGetFileName, True)
                    End If
                End If
            End If
            ' Emptied after the checks, so a second call returns "".
            _cachedTextTwo = vbNullString
        Catch ex As Exception
            Dim msg As DialogResult = MessageBox.Show(ex.Message)
            AGetFileName = ""
        End Try
        ' The name is returned when the copy is skipped, and "" when it fails.
        Return AGetFileName
    End Function

    Private Sub OnKeyPressFilter(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Enter moves focus to the next control, as Tab would.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send(vbTab)
        End If
    End Sub

    ''' <summary>
    ''' An empty box becomes "0.00" instead of staying blank.
    ''' </summary>
    Private Sub UpdateButtonState(ByVal sender As Object, ByVal e As EventArgs)
        If txtField10.Text = "" Or Len(txtField10.Text) = 0 Then
            txtField10.Text = "0.00"
        End If
    End Sub

    Private Sub FormatSizeOnLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Non-numeric text becomes "0.00", as an empty box does. 3.456 becomes "3.46", and 1234.5
        ' becomes "1234.50" with no thousands separator.
        Dim sizeValue As Double = If(IsNumeric(txtField10.Text), CDbl(txtField10.Text), 0)
        txtField10.Text = Format(sizeValue, "0.00")
    End Sub
End Class
