' Holds process-wide state as plain shared fields with no methods. One SettingsData record of
' company, header and option values sits in Current, and four sealed classes each expose a single
' shared SQLite adapter, byte buffer, SQLite command or ComboBox, which stay Nothing until other
' code assigns them.
Imports System.Data.SQLite

Friend Module SettingsModule
    Structure SettingsData
        Dim CompanyName As String
        Dim CompanyAddress As String
        Dim CompanyBranch As String
        Dim PhoneNumber As String
        Dim TaxCode As String
        Dim HeaderText1 As String
        Dim HeaderText2 As String
        Dim HeaderText3 As String
        Dim LogoFileName As String
        Dim Tag As String
        Dim ItemName As String
        Dim DefaultRate As Double
        Dim Flag1 As Boolean
        Dim Flag2 As Boolean
        Dim Flag3 As Boolean
        Dim IsDefault As Boolean
        Dim MonthIndex As Byte
        Dim Code As String
        Dim IsActive As Boolean
        Dim Priority As Byte
        Dim DateNumber As Integer
    End Structure
    ''' <summary>
    ''' SettingsData is a Structure, so copying Current into a local gives a separate copy, and
    ''' edits must be made on Current itself to be seen elsewhere.
    ''' </summary>
    Public Current As SettingsData
End Module
    Friend NotInheritable Class AdapterHolder036
        ''' <summary>
        ''' Shared across all callers, so whichever code assigns last replaces the adapter for
        ''' everyone.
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
