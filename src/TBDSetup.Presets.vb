' Copies bundled preset files, three user ini files and six UI loader files, from the program's
' own User folder into a bin folder under a parent game folder, and works out both folders from
' where the running assembly sits. FindTallaTecPath fills TallaTecPath and TallaTecParentPath, and
' the setup menu handler builds every source and destination path from them, so they need to be
' set before that handler runs. The handler asks two questions, checks which targets already
' exist, then copies each file, asking about existing ones only when prompts were chosen.
' NoChangeWarning is a separate notice naming a window type.
Partial Public Class TBDSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the chosen window type in an OK/Cancel notice, for example "G15 has been selected to
    ''' be not controled by IxvoVex."
    ''' </summary>
    Private Sub NoChangeWarning(ByVal WindowType)
        Dim nwtext As String
        nwtext = WindowType & " has been selected to be not controled by IxvoVex."
        ' The button pressed is not read, so OK and Cancel both just close the box. WindowType has
        ' no declared type, and & turns whatever it holds into text for the message.
        MsgBox(nwtext, MsgBoxStyle.OkCancel, "Ignored Warning")
    End Sub


    ''' <summary>
    ''' Runs the whole copy in one pass on the menu click. Each of the nine files follows the same
    ''' pattern, and sources always come from TallaTecPath plus "User\" while destinations go to
    ''' TallaTecParentPath plus "bin\", keeping the same file name.
    ''' </summary>
    Private Sub SetupTallaTecTellaviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupTallaTecTellaviaToolStripMenuItem.Click
        Dim userchoice As String

        Dim G15Preset As Boolean = False
        Dim G19Preset As Boolean = False
        Dim N52Preset As Boolean = False

        Dim TBDLoader1 As Boolean = False
        Dim TBDLoader2 As Boolean = False
        Dim TBDLoader3 As Boolean = False
        Dim TBDLoader4 As Boolean = False
        Dim TBDLoader5 As Boolean = False
        Dim TBDLoader6 As Boolean = False

        Dim Overwrite As Boolean = False

        ' Answering No returns here, before either path is used or any file is touched.
        userchoice = MsgBox("Going to setup files to the right folders.  You will still have to edit your Vangaurd.ini file according to the instrucitons.  This will copy layouts, and user.ini files to the appropriate folders.  Continue?", MsgBoxStyle.YesNo, "Setup Confirmation")

        If userchoice = vbNo Then
            Exit Sub
        End If

        ' Yes sets Overwrite, so each existing file is asked about, and No leaves it False, so
        ' only missing files are copied. Cancel exits with nothing copied.
        userchoice = MsgBox("This setup routine will copy any files from the install that are missing, do you wish to be prompted to overwrite existing files for upgrade purposes? (Yes will prompt for existing files, No will only replace missing files, Cancel will cancel this process.", MsgBoxStyle.YesNoCancel)

        If userchoice = vbCancel Then
            Exit Sub
        End If

        If userchoice = vbYes Then
            Overwrite = True
        End If

        ' All nine existence checks run before any copying, so each decision below is based on
        ' what was in bin when the handler started.
        G15Preset = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UserTallatecG15.ini")
        G19Preset = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UserTallatecG19.ini")
        N52Preset = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UserTallatecN52.ini")
        TBDLoader1 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader1")
        TBDLoader2 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader2")
        TBDLoader3 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader3")
        TBDLoader4 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader4")
        TBDLoader5 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader5")
        TBDLoader6 = FileIO.FileSystem.FileExists(TallaTecParentPath + "bin\UILoader6")

        ' A missing file is always copied. An existing one is left alone when Overwrite is False,
        ' and with Overwrite True it is copied over only if the player answers Yes to its prompt.
        If G15Preset = False Then
            ' The True argument lets CopyFile replace an existing target; on this branch the
            ' target was absent at the check. If the source is missing or the copy fails, CopyFile
            ' throws, nothing here catches it, and the files after it are not copied.
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecG15.ini", TallaTecParentPath + "bin\UserTallatecG15.ini", True)
        ElseIf Overwrite = True Then
            ' Reached only when the file exists and the player chose prompts; No here keeps the
            ' existing file and moves on to the next one.
            userchoice = MsgBox("The UserTallaTecG15.ini file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecG15.ini", TallaTecParentPath + "bin\UserTallatecG15.ini", True)
            End If
        End If

        If G19Preset = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecG19.ini", TallaTecParentPath + "bin\UserTallatecG19.ini", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UserTallaTecG19.ini file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecG19.ini", TallaTecParentPath + "bin\UserTallatecG19.ini", True)
            End If
        End If

        If N52Preset = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecN52.ini", TallaTecParentPath + "bin\UserTallatecN52.ini", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UserTallaTecN52.ini file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UserTallatecN52.ini", TallaTecParentPath + "bin\UserTallatecN52.ini", True)
            End If
        End If

        ' The six loader files have no extension and are copied the same way, with prompts naming
        ' them by their number rather than by file name.
        If TBDLoader1 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader1", TallaTecParentPath + "bin\UILoader1", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #1 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader1", TallaTecParentPath + "bin\UILoader1", True)
            End If
        End If

        If TBDLoader2 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader2", TallaTecParentPath + "bin\UILoader2", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #2 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader2", TallaTecParentPath + "bin\UILoader2", True)
            End If
        End If

        If TBDLoader3 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader3", TallaTecParentPath + "bin\UILoader3", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #3 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader3", TallaTecParentPath + "bin\UILoader3", True)
            End If
        End If

        If TBDLoader4 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader4", TallaTecParentPath + "bin\UILoader4", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #4 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader4", TallaTecParentPath + "bin\UILoader4", True)
            End If
        End If

        If TBDLoader5 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader5", TallaTecParentPath + "bin\UILoader5", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #5 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader5", TallaTecParentPath + "bin\UILoader5", True)
            End If
        End If

        If TBDLoader6 = False Then
            My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader6", TallaTecParentPath + "bin\UILoader6", True)
        ElseIf Overwrite = True Then
            userchoice = MsgBox("The UI Load Preset #6 file exists, do you wish to overwrite?", MsgBoxStyle.YesNo)
            If userchoice = vbYes Then
                My.Computer.FileSystem.CopyFile(TallaTecPath + "User\UILoader6", TallaTecParentPath + "bin\UILoader6", True)
            End If
        End If

        ' Shown after every file has been handled; the button pressed is not read, so Cancel does
        ' not undo anything.
        MsgBox("All files have been put in the right folders.  Be sure to read instructions if you want to use either the G15, G19, or the N52 User files.", MsgBoxStyle.OkCancel)


    End Sub

    ''' <summary>
    ''' Sets TallaTecPath to the folder of the running assembly, and TallaTecParentPath to the part
    ''' of that path before the "\VGUIAssets\Shells" segment.
    ''' </summary>
    Private Sub FindTallaTecPath()
        'This will find the path where this directory is located.

        Dim programfolder As String
        Dim parenticnlocation As Integer

        ' TallaTecPath is the folder of the running assembly, with a trailing separator so that
        ' callers can append "User\..." directly.
        programfolder = System.IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)
        TallaTecPath = programfolder & System.IO.Path.DirectorySeparatorChar
        ' InStr is 1-based and, with CompareMethod.Text, ignores case. For
        ' "C:\Game\VGUIAssets\Shells\TallaTec" it returns 8, the position of the backslash that
        ' starts the match. If the segment is absent, it returns 0.
        parenticnlocation = InStr(1, programfolder, "\VGUIAssets\Shells", CompareMethod.Text)
        ' Taking the first parenticnlocation characters keeps that backslash, so 8 gives
        ' "C:\Game\" and "bin\..." can be appended directly. When InStr returned 0, Mid returns an
        ' empty string, and the setup paths then start with "bin\" relative to the current
        ' directory.
        TallaTecParentPath = Mid(programfolder, 1, parenticnlocation)
    End Sub

End Class
