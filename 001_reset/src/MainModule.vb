' Resets Poseidon's stored data from the console. It first confirms poseidon.exe is in the working
' directory, then asks the user with an OK/Cancel box. Only after OK does it delete the Settings
' and Installed Packages folders under data and print [OK].
Imports System
Imports System.IO
Imports System.Threading

Module MainModule
    Declare Sub Sleep Lib "kernel32.dll" Alias "Sleep" (ByVal Milliseconds As Integer)

    Private Result As String
    Private currentPath = IO.Directory.GetCurrentDirectory
    Private cmd

    Sub Main()
        Console.Title = "Poseidon: Debug"
        ' If the executable is missing, it shows a critical message and exits before any prompt or
        ' deletion.
        If Not IO.File.Exists(currentPath + "\poseidon.exe") Then
            MsgBox("Cannot proceed", vbCritical, "Critical error")
            Exit Sub
        Else
            Console.BackgroundColor = ConsoleColor.DarkRed
            Console.ForegroundColor = ConsoleColor.Black
            Console.WriteLine("waiting for user answer...")
            Result = MsgBox("Are you sure to presets all data from Poseidon?", vbOKCancel, "Reset Poseidon")
            If Result = vbOK Then
                Console.WriteLine("User answered 'YES'")
                Console.WriteLine("Process will start in 3 secondes...")
                ' There is a 3000 ms pause before deletion begins.
                Threading.Thread.Sleep(3000)
                Console.WriteLine("Process...")
                If IO.Directory.Exists(currentPath + "\data\Settings") Then
                    ' The relative path resolves against the current directory, which is the one
                    ' captured in currentPath, so the check and the delete target the same folder;
                    ' DeleteAllContents also removes nested files and subfolders.
                    My.Computer.FileSystem.DeleteDirectory("data\Settings", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                If IO.Directory.Exists(currentPath + "\data\Installed Packages") Then
                    My.Computer.FileSystem.DeleteDirectory("data\Installed Packages", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Else
                ' Cancel leaves all data untouched and skips the [OK] output.
                Exit Sub

            End If
            Console.Write("[OK]")
        End If

    End Sub
End Module
