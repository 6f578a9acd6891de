''' <summary>
''' The program's plain resource strings, read from R.resx in the way My.Resources reads its own.
''' </summary>
Friend NotInheritable Class R
    Private Shared _resourceManager As System.Resources.ResourceManager

    Private Sub New()
    End Sub

    Friend Shared ReadOnly Property ResourceManager As System.Resources.ResourceManager
        Get
            If _resourceManager Is Nothing Then
                _resourceManager = New System.Resources.ResourceManager(GetType(R).FullName, GetType(R).Assembly)
            End If
            Return _resourceManager
        End Get
    End Property

    ''' <summary>The culture the strings are read for; Nothing reads them for the current UI culture.</summary>
    Friend Shared Property Culture As System.Globalization.CultureInfo

    Friend Shared ReadOnly Property DotPng As String
        Get
            Return ResourceManager.GetString("DotPng", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property FolderBrowser_Select_Path_to_save_Images As String
        Get
            Return ResourceManager.GetString("FolderBrowser_Select_Path_to_save_Images", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property page As String
        Get
            Return ResourceManager.GetString("page", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property Sorry As String
        Get
            Return ResourceManager.GetString("Sorry", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property title_Choose_File_Name As String
        Get
            Return ResourceManager.GetString("title_Choose_File_Name", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property too_bad As String
        Get
            Return ResourceManager.GetString("too_bad", Culture)
        End Get
    End Property

    Friend Shared ReadOnly Property you_dont_have_any_reports_to_export As String
        Get
            Return ResourceManager.GetString("you_dont_have_any_reports_to_export", Culture)
        End Get
    End Property
End Class
