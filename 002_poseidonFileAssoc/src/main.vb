' A dialog that associates chosen file extensions with poseidon.exe by writing to
' HKEY_CLASSES_ROOT. On load it records the ten checkbox states and closes if the executable is
' missing. The select-all button toggles all ten boxes together, tracked by the assocAll flag.
' Validate first writes the open command under a shared ProgID, then points each checked extension
' at that ProgID, reports success and closes.
Imports System.IO
Imports Microsoft.Win32

Public Class main
    Dim AssocList(9) As Integer
    Dim assocAll As Boolean = False

    Dim currentPath = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' The path comes from the parent of the working directory, not from where this program lives.
    ''' For example, working directory C:\tools\assoc gives C:\tools\poseidon.exe.
    ''' </summary>
    Dim poseidonPath = Directory.GetParent(currentPath).FullName
    Dim poseidonExePath As String = poseidonPath + "\poseidon.exe"

    Const poseidon_URL = "http://scripteditor.example"

    Private Sub btn_about_Click(sender As Object, e As EventArgs) Handles btn_about.Click
        Diagnostics.Process.Start(poseidon_URL)
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ExitApplication()
    End Sub

    Sub ExitApplication()
        Close()
    End Sub

    Sub main_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' These are the states the form starts with, stored as CheckState enum integers: 0
        ' unchecked, 1 checked, 2 indeterminate.
        AssocList(0) = sqm.CheckState
        AssocList(1) = sqf.CheckState
        AssocList(2) = sqs.CheckState
        AssocList(3) = ext.CheckState
        AssocList(4) = cpp.CheckState
        AssocList(5) = hpp.CheckState
        AssocList(6) = h.CheckState
        AssocList(7) = cfg.CheckState
        AssocList(8) = xml.CheckState
        AssocList(9) = rpt.CheckState

        ' Check if poseidon.exe exists.
        If File.Exists(poseidonExePath) = False Then
            MessageBox.Show("Cannot proceed, Poseidon exe is missing. " & poseidonExePath, "Critical error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closing inside Load ends the form before it is ever shown, once the message is
            ' dismissed.
            Close()
        End If
    End Sub

    Private Sub btn_assoc_all_Click(sender As Object, e As EventArgs) Handles btn_assoc_all.Click

        ' assocAll records what the button last did, not the boxes' current states, so boxes
        ' ticked by hand don't change which branch runs.
        If assocAll = False Then
            sqm.CheckState = CheckState.Checked
            sqf.CheckState = CheckState.Checked
            sqs.CheckState = CheckState.Checked
            ext.CheckState = CheckState.Checked
            cpp.CheckState = CheckState.Checked
            hpp.CheckState = CheckState.Checked
            h.CheckState = CheckState.Checked
            cfg.CheckState = CheckState.Checked
            xml.CheckState = CheckState.Checked
            rpt.CheckState = CheckState.Checked
            btn_assoc_all.Text = "Deselect All"
            assocAll = True
        Else
            sqm.CheckState = CheckState.Unchecked
            sqf.CheckState = CheckState.Unchecked
            sqs.CheckState = CheckState.Unchecked
            ext.CheckState = CheckState.Unchecked
            cpp.CheckState = CheckState.Unchecked
            hpp.CheckState = CheckState.Unchecked
            h.CheckState = CheckState.Unchecked
            cfg.CheckState = CheckState.Unchecked
            xml.CheckState = CheckState.Unchecked
            rpt.CheckState = CheckState.Unchecked
            btn_assoc_all.Text = "Select All"
            assocAll = False
        End If

    End Sub

    Private Sub assocFileType(ByVal fileType As Object)
        ' Late-bound call, so any control with CheckState and Text is accepted.
        ' Indeterminate boxes are skipped. Text is used as the key name, so it
        ' must be the extension with its dot, e.g. ".sqf".
        If fileType.CheckState = CheckState.Checked Then
            ' CreateSubKey opens the key if it already exists, so running again overwrites the
            ' default value. It throws if the process lacks write access to HKEY_CLASSES_ROOT.
            Using key = My.Computer.Registry.ClassesRoot.CreateSubKey(fileType.Text)
                key.SetValue("", "BIStudio Script", RegistryValueKind.String)
            End Using
        End If
    End Sub

    Private Sub btn_validate_Click(sender As Object, e As EventArgs) Handles btn_validate.Click

        Using armaFile = My.Computer.Registry.ClassesRoot.OpenSubKey("Arma File", True)
            If armaFile Is Nothing Then
            Else
            End If
        End Using

        ' Extension keys point at this ProgID by name, so this string must match the one written
        ' in assocFileType. %l is replaced with the path of the opened file; both paths are quoted,
        ' as either may hold spaces.
        Using command = My.Computer.Registry.ClassesRoot.CreateSubKey("BIStudio Script\shell\open\command")
            ' With C:\tools\poseidon.exe the stored value is "C:\tools\poseidon.exe" "%l" followed
            ' by a trailing space.
            command.SetValue("", """" & poseidonExePath & """ ""%l"" ", RegistryValueKind.String)
        End Using

        ' sqm
        assocFileType(sqm)
        ' Each call writes only when its box is Checked. Unchecked extensions keep whatever
        ' association they already had; nothing is removed.
        assocFileType(sqf)
        assocFileType(sqs)
        assocFileType(ext)
        assocFileType(cpp)
        assocFileType(hpp)
        assocFileType(h)
        assocFileType(cfg)
        assocFileType(xml)
        assocFileType(rpt)

        ' This is reached whenever no registry call threw, even if no box was checked.
        MessageBox.Show("File association should be ok.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Close()
    End Sub

End Class
