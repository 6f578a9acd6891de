''' <summary>
''' The program's plain resource strings, read from R.resx in the way My.Resources reads its own.
''' </summary>
Friend NotInheritable Class R
    ''' <summary>
    ''' This field is built on the first read of ResourceManager and reused for every later lookup.
    ''' </summary>
    Private Shared _resourceManager As System.Resources.ResourceManager

    ''' <summary>
    ''' The constructor is private, so the class is used only through its shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    Friend Shared ReadOnly Property ResourceManager As System.Resources.ResourceManager
        Get
            If _resourceManager Is Nothing Then
                ' The base name is the class's full name, which must match the name of the
                ' embedded resources in this assembly, or every lookup fails.
                _resourceManager = New System.Resources.ResourceManager(GetType(R).FullName, GetType(R).Assembly)
            End If
            Return _resourceManager
        End Get
    End Property

    Friend Shared ReadOnly Property DotPng As String
        Get
            ' GetString uses the current UI culture and falls back to the neutral resources; a
            ' missing key returns Nothing.
            Return ResourceManager.GetString("DotPng")
        End Get
    End Property

    Friend Shared ReadOnly Property FolderBrowser_Select_Path_to_save_Images As String
        Get
            Return ResourceManager.GetString("FolderBrowser_Select_Path_to_save_Images")
        End Get
    End Property

    Friend Shared ReadOnly Property page As String
        Get
            Return ResourceManager.GetString("page")
        End Get
    End Property

    Friend Shared ReadOnly Property Sorry As String
        Get
            Return ResourceManager.GetString("Sorry")
        End Get
    End Property

    Friend Shared ReadOnly Property title_Choose_File_Name As String
        Get
            Return ResourceManager.GetString("title_Choose_File_Name")
        End Get
    End Property

    Friend Shared ReadOnly Property too_bad As String
        Get
            Return ResourceManager.GetString("too_bad")
        End Get
    End Property

    Friend Shared ReadOnly Property you_dont_have_any_reports_to_export As String
        Get
            Return ResourceManager.GetString("you_dont_have_any_reports_to_export")
        End Get
    End Property
End Class
