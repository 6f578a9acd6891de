''' <summary>
''' Holder of the report's reference to the main window.
''' </summary>
Friend NotInheritable Class SettingsHolder
    ''' <summary>
    ''' Nothing: InventoryReport clears its reference to MainForm with it.
    ''' </summary>
    Friend Shared Selection As MainForm
End Class
