Imports System.IO
Imports System.Xml.Linq
Imports Xunit

Public Class FileAssocTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        StopStarted()
    End Sub

    Private Shared ReadOnly Extensions As String() = {".sqm", ".sqf", ".sqs", ".ext", ".cpp", ".hpp", ".h", ".cfg", ".xml", ".rpt"}

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own folder, with the mono
    ''' registry kept inside it.
    ''' </summary>
    Private editor As String = NewFolder()
    Private registry As String = Path.Combine(editor, "registry")

    ''' <summary>Starts the tool from a folder one level below the editor's.</summary>
    Private Function StartTool(withEditor As Boolean) As Diagnostics.Process
        If withEditor Then PutEditor(editor)
        ' The tool runs from editor/tools, and MONO_REGISTRY_PATH points it at this test's
        ' registry folder.
        Return Start("poseidonFileAssoc.exe", Directory.CreateDirectory(Path.Combine(editor, "tools")).FullName, registry)
    End Function

    ''' <summary>The default value of a key under HKEY_CLASSES_ROOT, read from mono's registry files.</summary>
    Private Function ClassesRootValue(key As String) As String
        ' Mono stores each key as a lowercased folder, so "BIStudio Script\shell\open\command" is
        ' read from "bistudio script/shell/open/command/values.xml"; the default value is the
        ' element with an empty name, and a missing file means the key was never written.
        Dim values = Path.Combine(registry, "ClassesRoot", key.ToLowerInvariant().Replace("\", "/"), "values.xml")
        If Not File.Exists(values) Then Return Nothing
        Return XDocument.Load(values).Root.Elements("value").Single(Function(v) v.@name = "").Value
    End Function

    Private Sub AssertAssociated(ParamArray associated As String())
        For Each extension In Extensions
            ' Each listed extension must point to BIStudio Script, and every other one of the ten
            ' must have no default value.
            Assert.Equal(If(associated.Contains(extension), "BIStudio Script", Nothing), ClassesRootValue(extension))
        Next
    End Sub

    <Fact>
    Public Sub ValidateAssociatesTheCheckedTypes()
        Dim program = StartTool(True)
        ' The expected result shows that these clicks uncheck .sqf and check .xml, while the other
        ' types stay checked.
        Click(".sqf")
        Click(".xml")
        Click("Validate")
        Press("Success", "Return")
        Ended(program)

        ' The open command holds the quoted editor path joined with a backslash, then the quoted
        ' %l and a trailing space.
        Assert.Equal("""" & editor & "\poseidon.exe"" ""%l"" ", ClassesRootValue("BIStudio Script\shell\open\command"))
        AssertAssociated(".sqm", ".sqs", ".ext", ".cpp", ".hpp", ".h", ".cfg", ".xml", ".rpt")
    End Sub

    <Fact>
    Public Sub SelectAllThenDeselectAll()
        Dim program = StartTool(True)
        Click(".sqf")
        Click("Select All")
        ' Each button's window is named after its text, so waiting for the new label confirms that
        ' Select All took effect before Validate.
        WaitWindow("Deselect All")
        Click("Validate")
        Press("Success", "Return")
        Ended(program)
        AssertAssociated(Extensions)

        ' Clears the first run's associations so the second assertion sees only what the second
        ' run wrote.
        Directory.Delete(registry, True)
        program = StartTool(True)
        Click("Select All")
        Click("Deselect All")
        WaitWindow("Select All")
        Click(".h")
        Click("Validate")
        Press("Success", "Return")
        Ended(program)
        AssertAssociated(".h")
    End Sub

    <Fact>
    Public Sub NoEditorEndsWithoutWriting()
        Dim program = StartTool(False)
        Press("Critical error", "Return")
        Ended(program)
        ' Without poseidon.exe above the tools folder, the tool shows a critical error and never
        ' creates ClassesRoot.
        Assert.False(Directory.Exists(Path.Combine(registry, "ClassesRoot")))
    End Sub

    <Theory>
    <InlineData("Cancel", Nothing)>
    <InlineData("File assoc", "Escape")>
    Public Sub CancelAndEscapeCloseWithoutWriting(window As String, key As String)
        Dim program = StartTool(True)
        If key Is Nothing Then Click(window) Else Press(window, key)
        Ended(program)
        Assert.False(Directory.Exists(Path.Combine(registry, "ClassesRoot")))
    End Sub
End Class
