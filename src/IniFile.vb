' An in-memory INI-style store: IniFile keeps a table of Section objects, and each Section keeps a
' table of Entry objects holding a key and a value. Load reads a text file line by line and
' classifies each line with three regexes, tried in a fixed order, to build sections and entries;
' Save walks the same tables and writes one line per section and per entry. Every public lookup,
' creation and rename first passes the name through Parser.Invoke, so all tables are keyed by that
' processed form. Section and Entry keep back-references to their container, so Rename can re-key
' the owning table itself.
Imports System.IO
Imports System.Text.RegularExpressions

Public NotInheritable Class IniFile
    ''' <summary>
    ''' Maps processed section names to Section instances. Key matching follows the comparer
    ''' returned by InstanceHolder081. Section.Rename edits this table directly through its owner
    ''' reference.
    ''' </summary>
    Private sectionTable As Hashtable

    Public Sub New()
        sectionTable = New Hashtable(CType(InstanceHolder081.Call(), IEqualityComparer))
    End Sub

    ''' <summary>
    ''' Sections and keys are created through EnsureSection and EnsureEntry, which reuse existing
    ''' objects. Without clearing, a load therefore merges into data already held, and a later
    ''' duplicate key overwrites the earlier value.
    ''' </summary>
    Public Sub Load(ByVal path As String, Optional ByVal clearFirst As Boolean = False)
        Dim reader As StreamReader
        Dim commentPattern As Regex
        Dim entryPattern As Regex
        Dim sectionPattern As Regex
        Dim currentSection As Section
        Dim line As String
        Dim found As Match
        ' clearFirst is mapped to 1 or 0 and compared with a provided constant; that result alone
        ' decides whether the tables are emptied before reading. Clear's return value is ignored.
        Dim j As Boolean = (If(clearFirst, 1, 0) = IntConstantProvider.GetValue(208))
        If j Then
            Dim k As Boolean = Clear()
        End If

        ' Starting with no section matters: the entry branch and the fallback branch both test
        ' currentSection, so lines before the first header are routed by that test.
        currentSection = Nothing
        ' The reader is opened before the Try, so if opening fails there is nothing for the
        ' Finally to close.
        reader = InstanceHolder010.Call(path)
        Try
            ' All three patterns are compiled once per Load, before the loop, from resource
            ' strings and provider-supplied RegexOptions.
            commentPattern = PrintHelper37.Call(ResourceStrings.GetString(182), CType(IntConstantProvider.GetValue(212), RegexOptions))
            sectionPattern = PrintHelper37.Call(ResourceStrings.GetString(205), CType(IntConstantProvider.GetValue(216), RegexOptions))
            entryPattern = PrintHelper37.Call(ResourceStrings.GetString(294), CType(IntConstantProvider.GetValue(220), RegexOptions))
            ' Reads until the end-of-stream flag, mapped to 1 or 0, stops matching the provided
            ' constant.
            Do While If(StreamEnd.Invoke(reader), 1, 0) = IntConstantProvider.GetValue(276)
                line = LineReader.Invoke(reader)
                ' Only lines whose comparison with String.Empty gives the expected result go on to
                ' pattern matching; other lines are skipped without output.
                j = (If(TextComparer.Invoke(line, String.Empty, IntConstantProvider.GetValue(224) <> 0) = IntConstantProvider.GetValue(228), 1, 0) = IntConstantProvider.GetValue(232))
                If j Then
                    found = MatchHolder.Resource
                    ' The order of tests sets precedence. Comment is tried first, then section
                    ' header, then entry. A line that matches more than one pattern is handled
                    ' only by the first that succeeds.
                    j = MatchSuccess.Invoke(RegexMatcher.Invoke(commentPattern, line))
                    If j Then
                        ' The match is run a second time to get its groups; the first run only
                        ' supplied the success flag.
                        found = RegexMatcher.Invoke(commentPattern, line)
                        PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(345), GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(236)))))
                    Else
                        j = MatchSuccess.Invoke(RegexMatcher.Invoke(sectionPattern, line))
                        If j Then
                            found = RegexMatcher.Invoke(sectionPattern, line)
                            PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(388), GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(240)))))
                            ' The header's captured group names a section that is created or
                            ' reused. It becomes the target for every following entry line until
                            ' the next header.
                            currentSection = Me.EnsureSection(GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(244))))
                        Else
                            ' The inner expression is true only when the entry pattern matched and
                            ' a current section exists. That truth picks one of two provided
                            ' constants, and the low byte of the pick decides the branch.
                            j = (If(Not (Not MatchSuccess.Invoke(RegexMatcher.Invoke(entryPattern, line)) OrElse currentSection Is Nothing), IntConstantProvider.GetValue(252), IntConstantProvider.GetValue(248)) And &HFF) <> 0
                            If j Then
                                found = RegexMatcher.Invoke(entryPattern, line)
                                PrintHelper24.Call(Converter.Call(ResourceStrings.GetString(429),
                                                                  GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(256))),
                                                                  GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(260)))))
                                ' One group of the match gives the key and another gives the
                                ' value. Existing keys are reused, so the last assignment in the
                                ' file wins.
                                currentSection.EnsureEntry(GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(264)))).Value = GroupValue.Invoke(SentinelHolder055.Invoke(MatchGroups.Invoke(found), IntConstantProvider.GetValue(268)))
                            Else
                                ' Reached for lines matching none of the patterns, or an entry
                                ' line with no section. The test on currentSection decides whether
                                ' the raw line is kept or only reported.
                                j = (If(currentSection Is Nothing, 1, 0) = IntConstantProvider.GetValue(272))
                                If j Then
                                    PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(474), line))
                                    ' The whole raw line becomes a key. A newly created entry
                                    ' keeps an unset value; an existing entry of that name keeps
                                    ' its value.
                                    Dim addedEntry As Section.Entry = currentSection.EnsureEntry(line)
                                Else
                                    PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(507), line))
                                End If
                            End If
                        End If
                    End If
                End If
            Loop
        Finally
            ' The Finally closes the reader whether the loop ends normally or a regex or table
            ' call throws.
            ReaderCloser.Invoke(reader)
        End Try
    End Sub

    Public Sub Save(ByVal path As String)
        Dim sectionEnumerator As IEnumerator = Nothing
        Dim entryEnumerator As IEnumerator = Nothing
        ' The boolean passed with the path comes from a provided constant.
        Dim writer As StreamWriter = InstanceHolder006.Call(path, IntConstantProvider.GetValue(280) <> 0)
        Dim currentSection As Section
        Dim currentEntry As Section.Entry
        Dim g As Boolean
        Try
            ' Output order is whatever order the Sections collection enumerates, not necessarily
            ' the order in which lines were loaded.
            sectionEnumerator = SentinelHolder092.Invoke(Me.Sections)
            Do While SentinelHolder026.Invoke(sectionEnumerator)
                currentSection = CType(EnumeratorCurrent.Invoke(sectionEnumerator), Section)
                PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(576), currentSection.Name))
                ' Each section's header line is written before any of its entries.
                ExportHelper36.Invoke(writer, PrintHelper27.Call(ResourceStrings.GetString(621), currentSection.Name))
                Try
                    entryEnumerator = SentinelHolder092.Invoke(currentSection.Entries)
                    Do While SentinelHolder026.Invoke(entryEnumerator)
                        currentEntry = CType(EnumeratorCurrent.Invoke(entryEnumerator), Section.Entry)
                        ' g compares the entry's value with String.Empty. It chooses between the
                        ' two-argument format (name and value) and the name-only format used for
                        ' entries without a value.
                        g = (If(TextComparer.Invoke(currentEntry.Value, String.Empty, IntConstantProvider.GetValue(284) <> 0) = IntConstantProvider.GetValue(288), 1, 0) = IntConstantProvider.GetValue(292))
                        If g Then
                            PrintHelper24.Call(Converter.Call(ResourceStrings.GetString(632), currentEntry.Name, currentEntry.Value))
                            ExportHelper36.Invoke(writer, Converter.Call(ResourceStrings.GetString(673), currentEntry.Name, currentEntry.Value))
                        Else
                            PrintHelper24.Call(PrintHelper27.Call(ResourceStrings.GetString(688), currentEntry.Name))
                            ExportHelper36.Invoke(writer, PrintHelper27.Call(ResourceStrings.GetString(721), currentEntry.Name))
                        End If
                    Loop
                Finally
                    ' The entry enumerator is disposed per section, inside the outer loop, so each
                    ' inner enumerator is released before the next section starts.
                    g = (If(DisposableCast.Resolve(entryEnumerator) Is DisposableHolder.Resource, 1, 0) = IntConstantProvider.GetValue(296))
                    If g Then ComponentDisposer.Invoke(DisposableCast.Resolve(entryEnumerator))
                End Try
            Loop
        Finally
            g = (If(DisposableCast.Resolve(sectionEnumerator) Is DisposableHolder.Resource, 1, 0) = IntConstantProvider.GetValue(300))
            If g Then ComponentDisposer.Invoke(DisposableCast.Resolve(sectionEnumerator))
            ' The writer is closed even when writing throws, so what was written is flushed.
            SharedHolder117.Invoke(writer)
        End Try
    End Sub

    ''' <summary>
    ''' Exposes the section table's collection for enumeration by Save and by callers; no copy is
    ''' made here.
    ''' </summary>
    Public ReadOnly Property Sections() As ICollection
        Get
            Return SentinelHolder063.Invoke(sectionTable)
        End Get
    End Property

    ''' <summary>
    ''' Get-or-create: repeated calls with names that process to the same key return the same
    ''' Section instance. A new section starts with an empty entry table.
    ''' </summary>
    Public Function EnsureSection(ByVal name As String) As Section
        Dim result As Section = Nothing
        name = Parser.Invoke(name)
        If TableContains.Invoke(sectionTable, name) Then
            result = CType(SentinelHolder079.Invoke(sectionTable, name), Section)
        Else
            result = New Section(Me, name)
            ExportHelper04.Invoke(sectionTable, name, result)
        End If

        Return result
    End Function

    Public Function RemoveSection(ByVal name As String) As Boolean
        name = Parser.Invoke(name)
        ' GetSection returns Nothing for unknown names, so the overload receives Nothing rather
        ' than throwing here.
        Return Me.RemoveSection(GetSection(name))
    End Function

    ''' <summary>
    ''' Removes by target.Name, the key stored when the section was added or last renamed. On an
    ''' exception, the error is reported through PrintHelper14 and PrintHelper24, SharedHolder028
    ''' runs, and control falls to the final return.
    ''' </summary>
    Public Function RemoveSection(ByVal target As Section) As Boolean
        If (If(target Is Nothing, 1, 0) = IntConstantProvider.GetValue(304)) Then
            Try
                SentinelHolder065.Invoke(sectionTable, target.Name)
                Return IntConstantProvider.GetValue(308) <> 0
            Catch ex As Exception
                PrintHelper14.Call(ex)
                PrintHelper24.Call(ExceptionMessageReader.Invoke(ex))
                SharedHolder028.Call()
            End Try
        End If

        Return IntConstantProvider.GetValue(312) <> 0
    End Function

    ''' <summary>
    ''' The result compares the table's count after clearing with a provided constant, rather than
    ''' reporting whether anything was removed.
    ''' </summary>
    Public Function Clear() As Boolean
        ExportHelper96.Invoke(sectionTable)
        Return SharedHolder011.Invoke(sectionTable) = IntConstantProvider.GetValue(316)
    End Function

    Public Function GetSection(ByVal name As String) As Section
        name = Parser.Invoke(name)
        If TableContains.Invoke(sectionTable, name) Then
            Return CType(SentinelHolder079.Invoke(sectionTable, name), Section)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Looks up the section, then the entry, without creating either; the fallback result is
    ''' String.Empty.
    ''' </summary>
    Public Function GetValue(ByVal sectionName As String, ByVal key As String) As String
        Dim found As Section = GetSection(sectionName)
        Dim foundEntry As Section.Entry
        Dim e As Boolean = (If(found Is Nothing, 1, 0) = IntConstantProvider.GetValue(320))
        If e Then
            foundEntry = found.GetEntry(key)
            e = (If(foundEntry Is Nothing, 1, 0) = IntConstantProvider.GetValue(324))
            If e Then
                Return foundEntry.Value
            End If
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Uses EnsureSection and EnsureEntry, so setting a value for an unknown section or key creates
    ''' them first.
    ''' </summary>
    Public Function SetValue(ByVal sectionName As String, ByVal key As String, ByVal value As String) As Boolean
        Dim found As Section = EnsureSection(sectionName)
        Dim foundEntry As Section.Entry
        Dim f As Boolean = (If(found Is Nothing, 1, 0) = IntConstantProvider.GetValue(328))
        If f Then
            foundEntry = found.EnsureEntry(key)
            f = (If(foundEntry Is Nothing, 1, 0) = IntConstantProvider.GetValue(332))
            If f Then
                foundEntry.Value = value
                Return IntConstantProvider.GetValue(336) <> 0
            End If
        End If

        Return IntConstantProvider.GetValue(340) <> 0
    End Function

    ''' <summary>
    ''' The result starts from a provided constant and is replaced only when the section test
    ''' passes; Section.Rename does the re-keying.
    ''' </summary>
    Public Function RenameSection(ByVal sectionName As String, ByVal newName As String) As Boolean
        Dim result As Boolean = IntConstantProvider.GetValue(344) <> 0
        Dim found As Section = GetSection(sectionName)
        If (If(found Is Nothing, 1, 0) = IntConstantProvider.GetValue(348)) Then
            result = found.Rename(newName)
        End If

        Return result
    End Function

    Public Function RenameKey(ByVal sectionName As String, ByVal key As String, ByVal newKey As String) As Boolean
        Dim found As Section = GetSection(sectionName)
        Dim foundEntry As Section.Entry
        Dim f As Boolean = (If(found Is Nothing, 1, 0) = IntConstantProvider.GetValue(352))
        If f Then
            foundEntry = found.GetEntry(key)
            f = (If(foundEntry Is Nothing, 1, 0) = IntConstantProvider.GetValue(356))
            If f Then
                Return foundEntry.Rename(newKey)
            End If
        End If

        Return IntConstantProvider.GetValue(360) <> 0
    End Function

    Public Function RemoveKey(ByVal sectionName As String, ByVal key As String) As Boolean
        Dim found As Section = GetSection(sectionName)
        If (If(found Is Nothing, 1, 0) = IntConstantProvider.GetValue(364)) Then
            Return found.RemoveEntry(key)
        End If

        Return IntConstantProvider.GetValue(368) <> 0
    End Function

    ''' <summary>
    ''' A named group of entries. It holds its owner so Rename can update the owner's section table
    ''' and keep the table key equal to Name.
    ''' </summary>
    Public NotInheritable Class Section
        Private owner As IniFile
        Private sectionName As String
        Private entryTable As Hashtable

        ''' <summary>
        ''' Only sets fields; registration in the owner's table is done by EnsureSection, not here.
        ''' </summary>
        Protected Friend Sub New(ByVal parentFile As IniFile, ByVal name As String)
            Me.owner = parentFile
            Me.sectionName = name
            Me.entryTable = New Hashtable(CType(InstanceHolder081.Call(), IEqualityComparer))
        End Sub

        Public ReadOnly Property Entries() As ICollection
            Get
                Return SentinelHolder063.Invoke(Me.entryTable)
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return Me.sectionName
            End Get
        End Property

        ''' <summary>
        ''' The key is processed before the length test. When the test against the provided constant
        ''' fails, the method returns Nothing without touching the table.
        ''' </summary>
        Public Function EnsureEntry(ByVal key As String) As Entry
            key = Parser.Invoke(key)
            Dim result As Entry = Nothing
            If (If(TextLengthReader.Invoke(key) = IntConstantProvider.GetValue(372), 1, 0) = IntConstantProvider.GetValue(376)) Then
                If TableContains.Invoke(Me.entryTable, key) Then
                    result = CType(SentinelHolder079.Invoke(Me.entryTable, key), Entry)
                Else
                    result = New Entry(Me, key)
                    ExportHelper04.Invoke(Me.entryTable, key, result)
                End If
            End If

            Return result
        End Function

        Public Function RemoveEntry(ByVal key As String) As Boolean
            ' GetEntry yields Nothing for unknown keys, which the overload handles through its own
            ' Nothing test.
            Return Me.RemoveEntry(Me.GetEntry(key))
        End Function

        ''' <summary>
        ''' Mirrors IniFile.RemoveSection, but works on this section's entry table and keys by
        ''' target.Name.
        ''' </summary>
        Public Function RemoveEntry(ByVal target As Entry) As Boolean
            If (If(target Is Nothing, 1, 0) = IntConstantProvider.GetValue(380)) Then
                Try
                    SentinelHolder065.Invoke(Me.entryTable, target.Name)
                    Return IntConstantProvider.GetValue(384) <> 0
                Catch ex As Exception
                    PrintHelper14.Call(ex)
                    PrintHelper24.Call(ExceptionMessageReader.Invoke(ex))
                    SharedHolder028.Call()
                End Try
            End If

            Return IntConstantProvider.GetValue(388) <> 0
        End Function

        Public Function Clear() As Boolean
            ExportHelper96.Invoke(Me.entryTable)
            Return SharedHolder011.Invoke(Me.entryTable) = IntConstantProvider.GetValue(392)
        End Function

        Public Function GetEntry(ByVal key As String) As Entry
            key = Parser.Invoke(key)
            If TableContains.Invoke(Me.entryTable, key) Then
                Return CType(SentinelHolder079.Invoke(Me.entryTable, key), Entry)
            End If

            Return Nothing
        End Function

        ''' <summary>
        ''' Renames in place and keeps the same Section instance. The length test and the collision
        ''' test both use provided constants.
        ''' </summary>
        Public Function Rename(ByVal newName As String) As Boolean
            newName = Parser.Invoke(newName)
            Dim existing As Section
            Dim e As Boolean = (If(TextLengthReader.Invoke(newName) = IntConstantProvider.GetValue(396), 1, 0) = IntConstantProvider.GetValue(400))
            If e Then
                existing = Me.owner.GetSection(newName)
                ' The inner expression is true only when another section, not this one, already
                ' holds the processed new name. That case ends the rename early through the
                ' constant returned below.
                e = (If(Not (existing Is Me OrElse existing Is Nothing), IntConstantProvider.GetValue(408), IntConstantProvider.GetValue(404)) And &HFF) <> 0
                If e Then
                    Return IntConstantProvider.GetValue(412) <> 0
                End If

                Try
                    ' The old key is removed before the new one is added. Renaming to a name that
                    ' processes to this section's current key therefore does not collide with
                    ' itself.
                    SentinelHolder065.Invoke(Me.owner.sectionTable, Me.sectionName)
                    ExportHelper04.Invoke(Me.owner.sectionTable, newName, Me)
                    ' The stored name changes only after both table operations succeed, so an
                    ' exception leaves sectionName unchanged.
                    Me.sectionName = newName
                    Return IntConstantProvider.GetValue(416) <> 0
                Catch ex As Exception
                    PrintHelper14.Call(ex)
                    PrintHelper24.Call(ExceptionMessageReader.Invoke(ex))
                    SharedHolder028.Call()
                End Try
            End If

            Return IntConstantProvider.GetValue(420) <> 0
        End Function

        ''' <summary>
        ''' Returns the same field as the Name property.
        ''' </summary>
        Public Function GetName() As String
            Return Me.sectionName
        End Function

        ''' <summary>
        ''' A key/value pair. It holds its parent section so Rename can re-key the parent's entry
        ''' table.
        ''' </summary>
        Public NotInheritable Class Entry
            Private entryKey As String
            Private entryValue As String
            Private parent As Section

            ''' <summary>
            ''' The value is left unset until assigned through Value or SetValue.
            ''' </summary>
            Protected Friend Sub New(ByVal owner As Section, ByVal key As String)
                Me.parent = owner
                Me.entryKey = key
            End Sub

            Public ReadOnly Property Name() As String
                Get
                    Return Me.entryKey
                End Get
            End Property

            Public Property Value() As String
                Get
                    Return Me.entryValue
                End Get
                Set(ByVal newValue As String)
                    Me.entryValue = newValue
                End Set
            End Property

            ''' <summary>
            ''' SetValue and GetValue read and write the same field as the Value property.
            ''' </summary>
            Public Sub SetValue(ByVal newValue As String)
                Me.entryValue = newValue
            End Sub

            Public Function GetValue() As String
                Return Me.entryValue
            End Function

            ''' <summary>
            ''' Follows the same steps as Section.Rename against the parent's entry table: process
            ''' the key, test its length, reject a key held by a different entry, then remove and
            ''' re-add.
            ''' </summary>
            Public Function Rename(ByVal newKey As String) As Boolean
                newKey = Parser.Invoke(newKey)
                Dim existing As Entry
                Dim e As Boolean = (If(TextLengthReader.Invoke(newKey) = IntConstantProvider.GetValue(424), 1, 0) = IntConstantProvider.GetValue(428))
                If e Then
                    existing = Me.parent.GetEntry(newKey)
                    e = (If(Not (existing Is Me OrElse existing Is Nothing), IntConstantProvider.GetValue(436), IntConstantProvider.GetValue(432)) And &HFF) <> 0
                    If e Then
                        Return IntConstantProvider.GetValue(440) <> 0
                    End If

                    Try
                        SentinelHolder065.Invoke(Me.parent.entryTable, Me.entryKey)
                        ExportHelper04.Invoke(Me.parent.entryTable, newKey, Me)
                        ' The key field is updated last, after the table holds this entry under
                        ' the new key.
                        Me.entryKey = newKey
                        Return IntConstantProvider.GetValue(444) <> 0
                    Catch ex As Exception
                        PrintHelper14.Call(ex)
                        PrintHelper24.Call(ExceptionMessageReader.Invoke(ex))
                        SharedHolder028.Call()
                    End Try
                End If

                Return IntConstantProvider.GetValue(448) <> 0
            End Function

            ''' <summary>
            ''' Returns the same field as the Name property.
            ''' </summary>
            Public Function GetKey() As String
                Return Me.entryKey
            End Function
        End Class
    End Class
End Class
