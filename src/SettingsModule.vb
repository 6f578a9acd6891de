Imports System.Data.SQLite

Friend Module SettingsModule
    Structure SettingsData
        Dim Name As String
        Dim Path As String
        Dim Host As String
        Dim UserName As String
        Dim Password As String
        Dim DatabaseName As String
        Dim TableName As String
        Dim Key As String
        Dim Label As String
        Dim Tag As String
        Dim Note As String
        Dim Ratio As Double
        Dim IsEnabled As Boolean
        Dim IsVisible As Boolean
        Dim IsLocked As Boolean
        Dim IsDefault As Boolean
        ''' <summary>
        ''' Byte takes 0 to 255; larger values throw OverflowException.
        ''' </summary>
        Dim Level As Byte
        Dim Code As String
        Dim IsActive As Boolean
        Dim Priority As Byte
        Dim Count As Integer
    End Structure
    ''' <summary>
    ''' A value type: copying Current to a local makes a separate copy, so change fields through
    ''' Current itself.
    ''' </summary>
    Public Current As SettingsData
End Module
    Friend NotInheritable Class AdapterHolder036
        ''' <summary>
        ''' Nothing until assigned; one slot shared program-wide.
        ''' </summary>
        Friend Shared Adapter As SQLiteDataAdapter
    End Class
    Friend NotInheritable Class BufferHolder062
        Friend Shared Buffer As Byte()
    End Class
    Friend NotInheritable Class CommandHolder069
        Friend Shared Command As SQLiteCommand
    End Class
    Friend NotInheritable Class SelectorHolder129
        Friend Shared Selector As ComboBox
    End Class
