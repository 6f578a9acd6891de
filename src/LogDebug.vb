''' <summary>
''' LogDebug(text), which the forms call as a plain statement: writes the text to the debug output.
''' </summary>
Friend Module DebugLog
    Friend Sub LogDebug(message As String)
        System.Diagnostics.Debug.WriteLine(message)
    End Sub
End Module
