' Shared helpers for the rest of the program, kept in one module with public fields as global
' state. ReadEuroSettings fills those fields from settings.ini in the program folder through the
' Win32 profile functions, and WriteEuroSettings saves them back key by key. The media folder
' fields it loads are then used by FilenameUnited, FilenameSeparated, RunAVideo,
' LocalPicFilenameFromURL and ThumbPicture, so settings must be read before any of these are
' called. Other routines cover backup and restore of the database file, the update check, remote
' image loading, thumbnail caching and small string and time conversions.
Imports System.IO
Imports System.Net

Module ES
    ''' <summary>
    ''' The ANSI (A) entry points are used, so section, key and value text passes through the system
    ''' code page.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Int32, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Int32) As Int32
    Private Declare Function GetPrivateProfileInt Lib "kernel32.dll" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Int32, ByVal lpFileName As String) As Int32
    ''' <summary>
    ''' Second declaration of WritePrivateProfileStringA with Integer parameters, so that Flush can
    ''' pass 0 as a null pointer for section, key and value.
    ''' </summary>
    Private Declare Function FlushPrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Milliseconds since system start, as an unsigned 32-bit count; Delay divides it by 1000 to
    ''' work in seconds.
    ''' </summary>
    Declare Function GetTickCount Lib "kernel32" () As UInteger

    ''' <summary>
    ''' One person record with an ID, name parts and three integer fields named per role; this
    ''' module only holds such records in Persons.
    ''' </summary>
    Public Class PersonsList
        Public ID As Integer
        Public Surname As String
        Public FirstName As String
        Public AsArtist As Integer
        Public AsComposer As Integer
        Public AsLyricist As Integer
    End Class

    Public HowManyTips As Integer = 0
    ''' <summary>
    ''' Recomputed from ThemeColorID by both ReadEuroSettings and WriteEuroSettings: ID 1 gives
    ''' black and any other ID gives white.
    ''' </summary>
    Public ThemeColor As Color = Color.Black
    Public HowManyContests As Integer
    Public ShowViewer As Boolean
    Public ShowRemoteImages As Boolean
    Public ShowLyricsWin As Boolean
    Public FontLyrics As Font
    Public ToolbarIcons As String
    Public LanguageName As String
    Public LNTemp As String
    Public DirForPic As String
    Public DirForMusic As String
    Public DirForVideo As String
    Public VLCDir As String
    Public KMPlayerDir As String
    Public BSPlayerDir As String
    Public DefaultVideoProgram As Integer
    Public CheckUpdateOnStartup As Boolean
    Public SavePicturesLocally As Boolean
    Public ErrorName As String
    Public ErrorEmail As String
    Public ErrorNation As String
    ''' <summary>
    ''' Created empty here; nothing in this module adds to it.
    ''' </summary>
    Public Persons As New List(Of PersonsList)
    Public SearchPic As Byte
    Public SearchMusic As Byte
    Public SearchVideo As Byte
    Public ArtistsSort As String
    Public ContestEntriesSortBy As Integer
    Public CountryEntriesSortBy As Integer
    ''' <summary>
    ''' Loaded from the DataVersion key, whose default is built from the program version (see
    ''' ReadEuroSettings).
    ''' </summary>
    Public ESDatabaseVersion As Integer
    Public ContestEntriesSortAsc As Boolean
    Public CountryEntriesSortAsc As Boolean
    Public DoubleClickAction As Integer
    ''' <summary>
    ''' Four colours stored in the Colors section as signed ARGB integers from ToArgb and rebuilt
    ''' with Color.FromArgb.
    ''' </summary>
    Public WhatHeaderColor As Color
    Public WhatTitleColor As Color
    Public WhatListColor As Color
    Public WhatBackColor As Color
    Public LeftViewAsDetails As Boolean
    Public CountdownClockActive As Boolean
    Public MainSeparate As Integer
    Public ThemeFile As String
    Public ThemeColorID As Integer
    Public YouTubeSize As System.Drawing.Size
    Public ReadYear As Integer
    Public ReadTown As String
    Public ReadSFDate As String
    Public ReadFDate As String
    Public ReadVenue As String
    Public ReadPres As String
    Public ReadAct As String

    ''' <summary>
    ''' Dialog filter strings in the "description|patterns" form; each Lite variant is a
    ''' pipe-separated list of Like patterns, as getFiles expects.
    ''' </summary>
    Public FilesSupportedPic As String = "Image Files(*.BMP;*.JPG;*.GIF;*.PNG)|*.BMP;*.JPG;*.GIF;*.PNG"
    Public FilesSupportedPicLite As String = "*.BMP|*.JPG|*.GIF|*.PNG"
    Public FilesSupportedSound As String = "Music Files(*.MP3;*.WAV;*.WMA)|*.MP3;*.WAV;*.WMA"
    Public FilesSupportedSoundLite As String = "*.MP3|*.WAV|*.WMA"
    Public FilesSupportedVideos As String = "Video Files(*.AVI;*.WMV;*.MPG;*.MPEG;*.MP4;*.MOV;*.MKV;*.FLV)|*.AVI;*.WMV;*.MPG;*.MPEG;*.MP4;*.MOV;*.MKV;*.FLV"
    Public FilesSupportedVideosLite As String = "*.AVI|*.WMV|*.MPG|*.MPEG|*.MP4|*.MKV|*.MOV|*.FLV"
    ''' <summary>
    ''' Set to True by RemoteFileExists when a connection cannot be made; nothing in this module
    ''' sets it back to False.
    ''' </summary>
    Public NoInternet As Boolean

    ''' <summary>
    ''' Busy-waits on the calling thread by polling GetTickCount, without yielding or processing
    ''' messages until the target second has passed.
    ''' </summary>
    Public Sub Delay(ByVal nSeconds As Long)
        Dim nSpins As Long
        Dim nTargetSecond As Long

        ' The target is stored in a Long, so it is rounded to a whole second: at tick 10,400 ms,
        ' Delay(2) gives 12.4, stored as 12, and the loop ends once the tick count passes 12,000
        ' ms.
        nTargetSecond = GetTickCount / 1000.0 + nSeconds
        Do
            nSpins = nSpins + 1
        Loop Until nTargetSecond < GetTickCount / 1000.0

    End Sub

    ''' <summary>
    ''' Returns an array of the names of files in a specified directory that match a specified search pattern, using a value that moves through subdirectories. A parameter specifies whether to search the subdirectories.
    ''' </summary>
    ''' <param name="SourceFolder">The folder full of files you want to search</param>
    ''' <param name="Filter">The file extensions you lookig for, like (".txt|.dll|.exe") </param>
    ''' <param name="searchOption">Option to search the All Directories or only the Top Directory</param>
    ''' <returns>String()</returns>
    Public Function getFiles(ByVal SourceFolder As String, ByVal Filter As String,
    ByVal searchOption As System.IO.SearchOption) As String()
        ' ArrayList will hold all file names
        Dim alFiles As New ArrayList

        ' Create an array of filter string
        Dim MultipleFilters() As String = Filter.Split("|")

        ' The folder is listed once; for each filter find mathing file names, ignoring case as
        ' Windows does
        Dim FolderFiles = My.Computer.FileSystem.GetFiles(SourceFolder, If(searchOption = System.IO.SearchOption.AllDirectories, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly))
        ' Each pattern is tested with Like against the full path that GetFiles returns, so it
        ' needs a leading * as in *.BMP; upper-casing both sides lets *.BMP match a.bmp.
        Dim FilterTemp As String
        ' Each pattern is matched in turn, so a file matching two patterns is listed twice.
        For Each FilterTemp In MultipleFilters
            ' add found file names to array list
            alFiles.AddRange(FolderFiles.Where(Function(FoundFile) UCase(FoundFile) Like UCase(FilterTemp)).ToArray())
        Next
        ' returns string array of relevant file names
        getFiles = alFiles.ToArray(Type.GetType("System.String"))
    End Function


    ''' <summary>
    ''' Reads one value from an INI file in iniDirPathName (the program folder when empty) and
    ''' returns it as text, or the default when the key is missing.
    ''' </summary>
    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal strFileName As String, _
                           ByVal [Default] As String, Optional ByRef iniDirPathName As String = "") As String
        Dim RetVal As String = ""
        Dim Ret As Integer
        ' A 256-character buffer is passed as nSize, so at most 255 characters of a value are
        ' returned and longer values are cut.
        Dim Temp As New System.Text.StringBuilder(256)
        ' iniDirPathName is ByRef, so a variable passed by the caller gets back the filled-in
        ' folder and loses any trailing backslash.
        If iniDirPathName = "" Then iniDirPathName = My.Application.Info.DirectoryPath
        ' A trailing backslash is turned into a space and trimmed, so C:\App\ becomes C:\App
        ' before "\" and the file name are appended, and the path never holds a double backslash.
        If Right(iniDirPathName, 1) = "\" Then
            Mid(iniDirPathName, Len(iniDirPathName), 1) = Space(1)
            iniDirPathName = RTrim(iniDirPathName)
        End If
        Dim INIFile As String = iniDirPathName & "\" & strFileName
        ' The return value is the number of characters copied, which Left uses to cut the buffer
        ' text to exactly that length.
        Ret = GetPrivateProfileString(Section, Key, [Default], Temp, Temp.Capacity, INIFile)
        ' When nothing is copied (an empty value, or a missing key with an empty default), RetVal
        ' stays "", so the value can be written back as it is.
        If (Ret > 0) Then RetVal = Left(Temp.ToString, Ret)
        Return RetVal
    End Function

    ''' <summary>
    ''' Reads a flag stored as an integer; True is kept only as -1, which is what CInt(True) gives
    ''' in WriteEuroSettings.
    ''' </summary>
    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal strFileName As String, _
                             ByVal [Default] As Boolean, Optional ByRef iniDirPathName As String = "") As Boolean
        If iniDirPathName = "" Then iniDirPathName = My.Application.Info.DirectoryPath
        If Right(iniDirPathName, 1) = "\" Then
            Mid(iniDirPathName, Len(iniDirPathName), 1) = Space(1)
            iniDirPathName = RTrim(iniDirPathName)
        End If
        Dim INIFile As String = iniDirPathName & "\" & strFileName
        Dim Ret As Integer = GetPrivateProfileInt(Section, Key, CInt([Default]), INIFile)
        ' Only -1 counts as True: a stored 1 or any other number reads as False, and a missing key
        ' gives -1 or 0 from the default.
        Return Ret = -1
    End Function

    ''' <summary>
    ''' Returns the key as an integer through GetPrivateProfileInt, with the default used when the
    ''' key is missing.
    ''' </summary>
    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal strFileName As String, _
                             ByVal [Default] As Integer, Optional ByRef iniDirPathName As String = "") As Integer
        If iniDirPathName = "" Then iniDirPathName = My.Application.Info.DirectoryPath
        If Right(iniDirPathName, 1) = "\" Then
            Mid(iniDirPathName, Len(iniDirPathName), 1) = Space(1)
            iniDirPathName = RTrim(iniDirPathName)
        End If
        Dim INIFile As String = iniDirPathName & "\" & strFileName
        Return GetPrivateProfileInt(Section, Key, [Default], INIFile)
    End Function

    ''' <summary>
    ''' Writes one key into the INI file, creating the section or key when missing, with the same
    ''' folder handling as GetString.
    ''' </summary>
    Public Sub WriteINI(ByVal strSection As String, ByVal strKeyName As String, ByVal strText As String, _
                        ByVal strFileName As String, Optional ByRef iniDirPathName As String = "")
        If iniDirPathName = "" Then iniDirPathName = My.Application.Info.DirectoryPath
        If Right(iniDirPathName, 1) = "\" Then
            Mid(iniDirPathName, Len(iniDirPathName), 1) = Space(1)
            iniDirPathName = RTrim(iniDirPathName)
        End If
        Dim INIFile As String = iniDirPathName & "\" & strFileName
        WritePrivateProfileString(strSection, strKeyName, strText, INIFile)
        ' Every write is followed by a flush of the file, so each key reaches the disk before the
        ' next call.
        Flush(INIFile)
    End Sub

    ''' <summary>
    ''' Loads every persisted setting into the module fields; missing keys fall back to the defaults
    ''' given in each call.
    ''' </summary>
    Public Sub ReadEuroSettings()
        ' -1 is the default for a missing colour, and FromArgb(-1) is opaque white, with all four
        ' bytes at 255.
        WhatHeaderColor = System.Drawing.Color.FromArgb(GetInteger("Colors", "Header", "settings.ini", -1))
        WhatTitleColor = System.Drawing.Color.FromArgb(GetInteger("Colors", "Title", "settings.ini", -1))
        WhatListColor = System.Drawing.Color.FromArgb(GetInteger("Colors", "List", "settings.ini", -1))
        WhatBackColor = System.Drawing.Color.FromArgb(GetInteger("Colors", "Background", "settings.ini", -1))
        ' Three of the colours replace white with their own defaults, so a missing key, or one
        ' saved as white, gives blue, red or black; the background keeps white.
        If WhatHeaderColor = System.Drawing.Color.FromArgb(-1) Then WhatHeaderColor = System.Drawing.Color.Blue
        If WhatTitleColor = System.Drawing.Color.FromArgb(-1) Then WhatTitleColor = System.Drawing.Color.Red
        If WhatListColor = System.Drawing.Color.FromArgb(-1) Then WhatListColor = System.Drawing.Color.Black
        LanguageName = GetString("Internal", "Language", "settings.ini", "English")
        ArtistsSort = GetString("Internal", "NameSort", "settings.ini", "Last")
        ShowViewer = GetBoolean("Internal", "ExecViewer", "settings.ini", False)
        ShowRemoteImages = GetBoolean("Internal", "ShowRemoteImages", "settings.ini", True)
        SavePicturesLocally = GetBoolean("Internal", "SavePicturesLocally", "settings.ini", False)
        ShowLyricsWin = GetBoolean("Internal", "ShowLyricsWin", "settings.ini", True)
        ESDatabaseVersion = GetInteger("Internal", "DataVersion", "settings.ini", CInt(Replace(My.Application.Info.Version.ToString, ".", "")))
        CheckUpdateOnStartup = GetBoolean("Internal", "CheckOnStartup", "settings.ini", True)
        CountdownClockActive = GetBoolean("Internal", "CountdownClockActive", "settings.ini", True)
        LeftViewAsDetails = GetBoolean("Internal", "LeftView", "settings.ini", True)
        DefaultVideoProgram = GetInteger("Internal", "DefaultVideo", "settings.ini", 0)
        DoubleClickAction = GetInteger("Internal", "DoubleClick", "settings.ini", 0)
        DirForPic = GetString("Directories", "Pictures", "settings.ini", "")
        DirForMusic = GetString("Directories", "Music", "settings.ini", "")
        DirForVideo = GetString("Directories", "Videos", "settings.ini", "")
        VLCDir = GetString("Directories", "VLCDir", "settings.ini", "")
        KMPlayerDir = GetString("Directories", "KMPlayerDir", "settings.ini", "")
        BSPlayerDir = GetString("Directories", "BSPlayerDir", "settings.ini", "")
        ' The size is read as an integer with default 8; a size saved with decimals comes back as
        ' its whole-number part, since GetPrivateProfileInt reads only the leading digits.
        FontLyrics = New Font(GetString("Appearance", "LyricsFontName", "settings.ini", "Arial"), GetInteger("Appearance", "LyricsFontSize", "settings.ini", "8"))
        MainSeparate = GetInteger("Appearance", "Separate", "settings.ini", 300)
        ThemeFile = GetString("Appearance", "Theme", "settings.ini", "")
        ThemeColorID = GetInteger("Appearance", "ThemeColor", "settings.ini", 1)
        ' Theme colour ID 1 means black text colour; every other ID gives white.
        If ThemeColorID = 1 Then
            ThemeColor = System.Drawing.Color.Black
        Else
            ThemeColor = System.Drawing.Color.White
        End If
        ErrorName = GetString("ErrorReport", "Name", "settings.ini", "")
        ErrorEmail = GetString("ErrorReport", "Email", "settings.ini", "")
        ErrorNation = GetString("ErrorReport", "Nationality", "settings.ini", "")

    End Sub


    ''' <summary>
    ''' Saves each setting field back to settings.ini with one WriteINI call per key, and each call
    ''' flushes the file.
    ''' </summary>
    Public Sub WriteEuroSettings()
        WriteINI("Colors", "Header", WhatHeaderColor.ToArgb, "settings.ini")
        WriteINI("Colors", "Title", WhatTitleColor.ToArgb, "settings.ini")
        WriteINI("Colors", "List", WhatListColor.ToArgb, "settings.ini")
        WriteINI("Colors", "Background", WhatBackColor.ToArgb, "settings.ini")
        WriteINI("Internal", "Language", LanguageName, "settings.ini")
        WriteINI("Internal", "NameSort", ArtistsSort, "settings.ini")
        ' CInt(True) is -1 and CInt(False) is 0, the only values GetBoolean tells apart.
        WriteINI("Internal", "ExecViewer", CInt(ShowViewer), "settings.ini")
        WriteINI("Internal", "ShowRemoteImages", CInt(ShowRemoteImages), "settings.ini")
        WriteINI("Internal", "SavePicturesLocally", CInt(SavePicturesLocally), "settings.ini")
        WriteINI("Internal", "ShowLyricsWin", CInt(ShowLyricsWin), "settings.ini")
        WriteINI("Internal", "DataVersion", ESDatabaseVersion, "settings.ini")
        WriteINI("Internal", "CheckOnStartup", CInt(CheckUpdateOnStartup), "settings.ini")
        WriteINI("Internal", "CountdownClockActive", CInt(CountdownClockActive), "settings.ini")
        WriteINI("Internal", "LeftView", CInt(LeftViewAsDetails), "settings.ini")
        WriteINI("Internal", "DefaultVideo", DefaultVideoProgram, "settings.ini")
        WriteINI("Internal", "DoubleClick", DoubleClickAction, "settings.ini")
        WriteINI("Directories", "Pictures", DirForPic, "settings.ini")
        WriteINI("Directories", "Music", DirForMusic, "settings.ini")
        WriteINI("Directories", "Videos", DirForVideo, "settings.ini")
        WriteINI("Directories", "VLCDir", VLCDir, "settings.ini")
        WriteINI("Directories", "KMPlayerDir", KMPlayerDir, "settings.ini")
        WriteINI("Directories", "BSPlayerDir", BSPlayerDir, "settings.ini")
        WriteINI("Appearance", "LyricsFontName", FontLyrics.Name, "settings.ini")
        ' FontLyrics.Size is a Single, so a size such as 8.25 is written with its decimals and
        ' read back later as 8.
        WriteINI("Appearance", "LyricsFontSize", FontLyrics.Size, "settings.ini")
        WriteINI("Appearance", "Theme", ThemeFile, "settings.ini")
        WriteINI("Appearance", "ThemeColor", ThemeColorID, "settings.ini")
        ' ThemeColor is rebuilt from ThemeColorID here as well, so it matches the ID just saved.
        If ThemeColorID = 1 Then
            ThemeColor = System.Drawing.Color.Black
        Else
            ThemeColor = System.Drawing.Color.White
        End If
        WriteINI("ErrorReport", "Name", ErrorName, "settings.ini")
        WriteINI("ErrorReport", "Email", ErrorEmail, "settings.ini")
        WriteINI("ErrorReport", "Nationality", ErrorNation, "settings.ini")
    End Sub

    ''' <summary>
    ''' Returns everything up to and including the last backslash, for example C:\a\b.jpg gives
    ''' C:\a\; with no backslash InStrRev gives 0 and the result is "".
    ''' </summary>
    Public Function SplitURLDir(ByVal WhatURL As String) As String
        ' The position is held in a Byte, so the last backslash must lie within the first 255
        ' characters; beyond that the assignment throws an OverflowException.
        Dim LastSlash As Byte
        LastSlash = InStrRev(WhatURL, "\")
        Return Left(WhatURL, LastSlash)
    End Function

    ''' <summary>
    ''' Returns the part after the last backslash by removing the length of the SplitURLDir part
    ''' from the front.
    ''' </summary>
    Public Function SplitURLFile(ByVal WhatURL As String) As String
        Dim LastSlash As Byte
        LastSlash = InStrRev(WhatURL, "\")
        ' C:\a\b.jpg has length 10 and its folder part C:\a\ has length 5, so the right 5
        ' characters, b.jpg, are returned; with no backslash the whole string comes back.
        Return Right(WhatURL, Len(WhatURL) - Len(SplitURLDir(WhatURL)))
    End Function

    ''' <summary>
    ''' Passing null section, key and value to WritePrivateProfileString makes Windows flush its
    ''' cached copy of the named INI file to disk.
    ''' </summary>
    Private Sub Flush(ByVal strFilename As String)
        FlushPrivateProfileString(0, 0, 0, strFilename)
    End Sub

    ''' <summary>
    ''' Any colon marks an absolute path, either a drive letter or a URL, which is returned
    ''' unchanged, as is a whole path that begins at a root. Anything else is taken as relative to
    ''' the folder for its type. An unknown type gives "".
    ''' </summary>
    Public Function FilenameUnited(ByVal whatfile As String, ByVal whattype As String) As String
        Select Case whattype
            Case "Picture"
                ' Example: with DirForPic C:\Pics, a.jpg becomes C:\Pics\a.jpg, while D:\x.jpg or
                ' any URL with a colon is returned as is.
                If InStr(whatfile, ":", CompareMethod.Text) <> 0 OrElse Path.IsPathRooted(whatfile) Then
                    Return whatfile
                Else
                    Return DirForPic & "\" & whatfile
                End If
            Case "Music"
                If InStr(whatfile, ":", CompareMethod.Text) <> 0 OrElse Path.IsPathRooted(whatfile) Then
                    Return whatfile
                Else
                    Return DirForMusic & "\" & whatfile
                End If
            Case "Video"
                If InStr(whatfile, ":", CompareMethod.Text) <> 0 OrElse Path.IsPathRooted(whatfile) Then
                    Return whatfile
                Else
                    Return DirForVideo & "\" & whatfile
                End If
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' When the type's folder is set and its text occurs in the path, the front is cut by the
    ''' folder and its separator: with DirForPic C:\Pics or C:\Pics\, C:\Pics\a.jpg gives a.jpg.
    ''' Other paths come back whole, and an unknown type gives "".
    ''' </summary>
    Public Function FilenameSeparated(ByVal whatfile As String, ByVal whattype As String) As String
        Select Case whattype
            Case "Picture"
                ' InStr finds the folder text anywhere in the path, but the cut always removes the
                ' folder's length plus one separator from the front.
                If DirForPic <> "" AndAlso InStr(whatfile, DirForPic, CompareMethod.Text) <> 0 Then
                    Return Right(whatfile, Len(whatfile) - Len(ApplySlash(DirForPic)))
                Else
                    Return whatfile
                End If
            Case "Music"
                If DirForMusic <> "" AndAlso InStr(whatfile, DirForMusic, CompareMethod.Text) <> 0 Then
                    Return Right(whatfile, Len(whatfile) - Len(ApplySlash(DirForMusic)))
                Else
                    Return whatfile
                End If
            Case "Video"
                If DirForVideo <> "" AndAlso InStr(whatfile, DirForVideo, CompareMethod.Text) <> 0 Then
                    Return Right(whatfile, Len(whatfile) - Len(ApplySlash(DirForVideo)))
                Else
                    Return whatfile
                End If
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Ensures one trailing backslash: C:\Pics gives C:\Pics\, C:\Pics\ is unchanged, and "" gives
    ''' "\".
    ''' </summary>
    Public Function ApplySlash(ByVal WhatString As String) As String
        If Right(WhatString, 1) = "\" Then
            Return WhatString
        End If
        Return WhatString & "\"
    End Function

    ''' <summary>
    ''' Type 1 copies SourceFile to a new backup file, and Type 0 restores a backup over Targetfile
    ''' and restarts the program; any other Type does nothing.
    ''' </summary>
    Public Sub BackupOperations(ByVal Type As Byte, ByVal SourceFile As String, ByVal Targetfile As String, ByVal Silent As Boolean)
        ' Numbering starts at 2 because the unnumbered target name counts as the first copy.
        Dim CopyNumber As Byte = 2
        Dim NumberedTarget As String = ""
        Dim FirstField As String = ""
        Select Case Type
            Case 1
                Try
                    If My.Computer.FileSystem.FileExists(Targetfile) = True Then
                        ' The last four characters are taken as the extension: if C:\b\data.mdb
                        ' exists, C:\b\data-2.mdb is tried, then data-3.mdb and so on until a free
                        ' name is found. CopyNumber is a Byte, so more than 255 copies throw.
                        NumberedTarget = Left(Targetfile, Len(Targetfile) - 4) & "-" & CopyNumber & Right(Targetfile, 4)
                        While My.Computer.FileSystem.FileExists(NumberedTarget) = True
                            CopyNumber += 1
                            NumberedTarget = Left(Targetfile, Len(Targetfile) - 4) & "-" & CopyNumber & Right(Targetfile, 4)
                        End While
                        Targetfile = NumberedTarget
                    End If

                    ' The copy is made without overwrite, which the numbering above allows.
                    My.Computer.FileSystem.CopyFile(SourceFile, Targetfile)
                    If Silent = False Then
                        MsgBox(MainWindow.TranslateLine("TextOperationSucceed"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                    End If
                Catch ex As System.UnauthorizedAccessException
                    ' End stops the whole program at once when the target folder cannot be
                    ' written.
                    MsgBox(MainWindow.TranslateLine("TextReadOnlyDir"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Access denied")
                    End
                Catch exp As Exception
                    MsgBox((MainWindow.TranslateLine("TextOperationFailed") & vbCr & vbCr & exp.Message), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                End Try
            ' Restore path: the source must look like a Jet database before it replaces the live
            ' file.
            Case 0
                Try
                    ' The file is opened as text and Input reads its first comma-delimited field,
                    ' which for a Jet database includes the "Standard Jet DB" signature near the
                    ' start of the header.
                    FileOpen(1, SourceFile, OpenMode.Input)
                    Input(1, FirstField)
                    FileClose(1)
                    If InStr(FirstField, "Standard Jet DB") = 0 Then
                        MsgBox(MainWindow.TranslateLine("TextNotValidBackupFile"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Wrong backup file")
                        Exit Sub
                    End If
                Catch expp As Exception
                    ' FileClose runs here as well, so file number 1 is released even when opening
                    ' or reading failed part way.
                    FileClose(1)
                    MsgBox((MainWindow.TranslateLine("TextOperationFailed") & vbCr & vbCr & expp.Message), MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Try
                    ' The restore overwrites Targetfile, then Application.Restart relaunches the
                    ' program so the restored database is loaded fresh.
                    My.Computer.FileSystem.CopyFile(SourceFile, Targetfile, True)
                    If Silent = False Then
                        MsgBox(MainWindow.TranslateLine("TextOperationSucceed"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                    End If
                    Application.Restart()
                Catch expp As Exception
                    MsgBox((MainWindow.TranslateLine("TextOperationFailed") & vbCr & vbCr & expp.Message), MsgBoxStyle.OkOnly)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Tests write access to the program folder by creating and deleting a test subfolder; any
    ''' failure shows a message and ends the program.
    ''' </summary>
    Public Sub CheckRestrictedFolder()
        Try
            My.Computer.FileSystem.CreateDirectory(RealDirectoryPath() & "test")
            My.Computer.FileSystem.DeleteDirectory(RealDirectoryPath() & "test", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
            MsgBox(MainWindow.TranslateLine("TextReadOnlyDir"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Access denied")
            End
        End Try
    End Sub

    ''' <summary>
    ''' Video entries are stored as path@start@runtime, and this returns only the path:
    ''' clip.avi@30@60 gives clip.avi.
    ''' </summary>
    Public Function VideoSeparateFile(ByVal VideoFile As String) As String
        Dim TempV() As String
        TempV = Split(VideoFile, "@")
        Return TempV(0)
    End Function

    ''' <summary>
    ''' Splits a path@start@runtime entry and plays the file with the player chosen in
    ''' DefaultVideoProgram, passing the optional times as that player's command-line options.
    ''' </summary>
    Public Sub RunAVideo(ByVal VideoFile As String)
        Dim StartOption As String
        Dim RunTimeOption As String
        Dim TimeArray() As String = Split(VideoFile, "@")
        ' Dir returns "" for a file that is missing, so nothing is played when the path is empty
        ' or the file is missing.
        If Microsoft.VisualBasic.FileSystem.Dir(TimeArray(0), FileAttribute.Normal) <> "" And TimeArray(0) <> "" Then

            ' 0 opens the file with the program Windows associates with it; 1, 2 and 3 launch
            ' VLCDir, KMPlayerDir or BSPlayerDir directly with the quoted file path.
            Select Case DefaultVideoProgram
                Case 0
                    Process.Start(TimeArray(0))
                Case 1
                    ' Length - 2 is 0 when only a start time follows the path and 1 when a run
                    ' time follows too; a bare path gives -1 and no options.
                    Select Case TimeArray.Length - 2
                        Case 0
                            StartOption = " --start-time=" & TimeArray(1)
                            RunTimeOption = ""
                        Case 1
                            StartOption = " --start-time=" & TimeArray(1)
                            RunTimeOption = " --run-time=" & TimeArray(2)
                        Case Else
                            StartOption = ""
                            RunTimeOption = ""
                    End Select
                    Try
                        ' Example: VLCDir C:\VLC\vlc.exe and entry C:\v.avi@30@15 run
                        ' C:\VLC\vlc.exe "C:\v.avi" --start-time=30 --run-time=15, without waiting
                        ' for the player to exit.
                        Shell(VLCDir & " """ & TimeArray(0) & """" & StartOption & RunTimeOption, AppWinStyle.MinimizedFocus, False, -1)
                    Catch exp As Exception
                        MsgBox((MainWindow.TranslateLine("TextUnablePlayVideo") & vbCrLf & exp.Message))
                    End Try
                Case 2
                    Select Case TimeArray.Length - 2
                        Case 0
                            ' KMPlayer takes milliseconds, so a start of 30 seconds is passed as
                            ' /start "30000".
                            StartOption = " /start """ & CInt(TimeArray(1) * 1000) & """"
                            RunTimeOption = ""
                        Case 1
                            StartOption = " /start """ & CInt(TimeArray(1) * 1000) & """"
                        Case Else
                            StartOption = ""
                            RunTimeOption = ""
                    End Select
                    Try
                        Shell(KMPlayerDir & " """ & TimeArray(0) & """" & StartOption, AppWinStyle.MinimizedFocus, False, -1)
                    Catch exp As Exception
                        MsgBox((MainWindow.TranslateLine("TextUnablePlayVideo") & vbCrLf & exp.Message))
                    End Try
                Case 3
                    Select Case TimeArray.Length - 2
                        Case 0
                            ' BSPlayer receives the start time unconverted as -stime=.
                            StartOption = " -stime=" & TimeArray(1)
                            RunTimeOption = ""
                        Case 1
                            StartOption = " -stime=" & TimeArray(1)
                        Case Else
                            StartOption = ""
                            RunTimeOption = ""
                    End Select
                    Try
                        Shell(BSPlayerDir & " """ & TimeArray(0) & """" & StartOption, AppWinStyle.MinimizedFocus, False, -1)
                    Catch exp As Exception
                        MsgBox((MainWindow.TranslateLine("TextUnablePlayVideo") & vbCrLf & exp.Message))
                    End Try

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Parses m:ss or h:mm:ss text into seconds and returns 0 for any other field count or any
    ''' result above 7200 (two hours).
    ''' </summary>
    Public Function ConvertToSecs(ByVal TimeInString As String) As Integer
        Dim output As Integer
        Dim TimeArray() As String
        TimeArray = Split(TimeInString, ":")
        For i As Byte = 0 To TimeArray.Length - 1
            ' Fields of one or two spaces, or empty ones, count as 0, so " :25" reads as 0 minutes
            ' 25 seconds.
            If TimeArray(i) = " " Or TimeArray(i) = "  " Or TimeArray(i) = Nothing Then TimeArray(i) = "0"
        Next
        ' Two fields are minutes and seconds, 3:25 giving 205; three fields add hours, 1:02:05
        ' giving 3725. Text with no colon, or with more than two, matches no case and leaves
        ' output at 0.
        Select Case TimeArray.Length - 2
            Case 0
                output = CInt(TimeArray(0)) * 60 + CInt(TimeArray(1))
            Case 1
                output = CInt(TimeArray(0)) * 3600 + CInt(TimeArray(1)) * 60 + CInt(TimeArray(2))
        End Select
        ' Results over 7200 seconds are reset to 0, so 2:00:01 gives 0.
        If output > 7200 Then
            output = 0
        End If
        Return output
    End Function

    ''' <summary>
    ''' Reports whether the URL can be opened for reading by opening a stream and closing it
    ''' straight away without reading.
    ''' </summary>
    Public Function RemoteFileExists(ByVal whaturl As String) As Boolean
        ' Getting the WebClient instance
        Dim wcM As New WebClient
        ' Trying To Download File
        Try
            Dim strmTestFile As Stream = wcM.OpenRead(whaturl)
            strmTestFile.Close()
            Return True
        Catch exp As WebException
            ' Only a connection failure marks NoInternet; other WebException statuses such as a
            ' 404 just return False, and other exception types are not caught here.
            If exp.Status = WebExceptionStatus.ConnectFailure Then

                NoInternet = True
            End If
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Turns seconds into an unseparated digit string of hours followed by two-digit minutes and
    ''' seconds.
    ''' </summary>
    Public Function ConvertToString(ByVal TimeInInteger As Integer) As String
        Dim Hours As String = Replace(Int(TimeInInteger / 3600), " ", "")
        ' Minutes starts as the unrounded quotient; Int cuts it down later. Example 3725: Hours
        ' "1", Minutes 125/60 ≈ 2.08, Seconds 125 - 120 = 5.
        Dim Minutes As String = (TimeInInteger - (3600 * CInt(Int(Hours)))) / 60
        Dim Seconds As String = TimeInInteger - (3600 * CInt(Int(Hours))) - (60 * CInt(Int(Minutes)))
        If Len(FormatNumber(Int(Minutes), 0)) = 1 Then
            Minutes = "0" & Int(Minutes)
        Else
            Minutes = Int(Minutes)
        End If
        If Len(FormatNumber(Int(Seconds), 0)) = 1 Then
            Seconds = "0" & Int(Seconds)
        Else
            Seconds = Int(Seconds)
        End If
        ' Continuing 3725: "1" & "02" & "05" gives "10205"; with no whole hour, 125 seconds gives
        ' "00205".
        Return FormatNumber(Hours, 0) & Minutes & Seconds
    End Function

    ''' <summary>
    ''' Replaces every straight apostrophe with an acute accent, so the returned name holds no '
    ''' character.
    ''' </summary>
    Public Function ReplaceSpecialChars(ByVal name As String) As String
        Return Replace(name, "'", "´")
    End Function

    ''' <summary>
    ''' Appends a three-digit random number from 001 to 999 and the extension: Greece2004 and jpg
    ''' can give Greece2004-007.jpg.
    ''' </summary>
    Public Function AddRndNumberToFilename(ByVal SourceFilename As String, ByVal FilenameExtension As String) As String
        ' Rnd is in [0, 1), so 999 * Rnd + 1 lies in [1, 1000) and Int yields 1 to 999.
        Dim RndNum As Integer = Int((999 * Rnd()) + 1)
        ' Str puts a leading space before positive numbers; it is removed before the digits are
        ' counted for padding.
        Dim RndString As String = Replace(Str(RndNum), " ", "")
        If Len(RndString) < 3 Then
            Return SourceFilename & "-" & StrDup((3 - Len(RndString)), "0") & RndString & "." & FilenameExtension
        Else
            Return SourceFilename & "-" & RndString & "." & FilenameExtension
        End If
    End Function

    ''' <summary>
    ''' Classifies by the last four characters, upper-cased, and returns Picture, Music, Video or
    ''' Unknown Type.
    ''' </summary>
    Public Function TellMeMultimedia(ByVal MultimediaURL As String) As String
        Dim Ending As String
        Ending = Right(UCase(MultimediaURL), 4)
        If Ending = ".BMP" Or Ending = ".JPG" Or Ending = ".GIF" Or Ending = ".PNG" Then
            Return "Picture"
        ElseIf Ending = ".MP3" Or Ending = ".WAV" Or Ending = ".WMA" Or Ending = "FLAC" Then
            Return "Music"
        ElseIf Ending = ".AVI" Or Ending = ".WMV" Or Ending = ".MPG" Or Ending = "MPEG" Or Ending = ".MOV" Or Ending = ".FLV" Or Ending = ".MP4" Or Ending = ".MKV" Or Ending = "DIVX" Then
            Return "Video"
        Else
            Return "Unknown Type"
        End If
    End Function

    ''' <summary>
    ''' Pads a number string with leading zeros to numDigits characters: 7 with 3 gives 007, and 123
    ''' with 3 stays 123.
    ''' </summary>
    Public Function FormatLeadingZero(ByVal intNumber As String, ByVal numDigits As Byte)
        FormatLeadingZero = ""
        Dim i As Integer
        intNumber = LTrim(intNumber)
        ' numDigits becomes the count of zeros needed; if the text is longer than numDigits the
        ' negative result does not fit the Byte and throws an OverflowException.
        numDigits = numDigits - Len(intNumber)
        For i = 1 To numDigits
            FormatLeadingZero = FormatLeadingZero & "0"
        Next i
        FormatLeadingZero = FormatLeadingZero & intNumber
    End Function

    ''' <summary>
    ''' Downloads the published version number, compares it with the running version and offers the
    ''' download page when it is newer; ShowNoNew controls whether failures and the up-to-date
    ''' result are reported.
    ''' </summary>
    Public Sub CheckForNewVersion(ByVal ShowNoNew As Boolean)
        Dim PublishedVersion As String = ""
        ' A left-over curversion.txt is deleted first, so the downloaded copy is always read
        ' fresh.
        If Not FileSystem.Dir(RealDirectoryPath() & "curversion.txt", FileAttribute.Normal) = "" Then My.Computer.FileSystem.DeleteFile(RealDirectoryPath() & "curversion.txt")
        Try
            ' When the download fails the check stops here; the error is shown only when ShowNoNew
            ' is set, with the splash screen hidden while the message is open.
            My.Computer.Network.DownloadFile("http://updates.example/curversion.txt", RealDirectoryPath() & "curversion.txt")
        Catch expp As Exception
            If ShowNoNew Then
                SplashScreen.Hide()
                MsgBox((MainWindow.TranslateLine("TextNewVersionError") & vbCr & vbCr & vbLf & expp.Message), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                SplashScreen.Show()
            End If
            Exit Sub
        End Try
        ' File number 1 is used; BackupOperations uses the same number, so the two must not have a
        ' file open at the same time.
        FileOpen(1, RealDirectoryPath() & "curversion.txt", OpenMode.Input)
        ' Input reads comma- or line-separated fields, and only the last field read is kept in
        ' PublishedVersion.
        Do Until EOF(1)
            Input(1, PublishedVersion)
        Loop
        FileClose(1)
        Dim DottedVersion As String = Replace(PublishedVersion, " ", ".")
        ' Major, Minor and Build are joined without separators and the revision is ignored, so 4,
        ' 1, 2 compare as 412. Val skips spaces, so a file holding "4 1 2" also gives 412, and
        ' DottedVersion shows it as 4.1.2.
        If Val(My.Application.Info.Version.Major & My.Application.Info.Version.Minor & My.Application.Info.Version.Build) < Val(PublishedVersion) Then
            ' The splash screen is hidden around the prompt so the message box is not covered, and
            ' shown again after either answer.
            SplashScreen.Hide()
            Dim Answer As MsgBoxResult = MsgBox("Version " & DottedVersion & " released" & vbCr & vbCrLf & MainWindow.TranslateLine("TextNewVersion"), MsgBoxStyle.Information + MsgBoxStyle.YesNo, "New version detected")
            If Answer = MsgBoxResult.Yes Then
                Try
                    System.Diagnostics.Process.Start("http://updates.example/Download-v4-x.php")
                Catch ex As System.Exception
                    SplashScreen.Hide()
                    System.Windows.Forms.MessageBox.Show("Unable to open link that was clicked.")
                    SplashScreen.Show()
                End Try
            End If
            SplashScreen.Show()
        Else
            If ShowNoNew Then
                MsgBox((MainWindow.TranslateLine("TextNewVersionNot")), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "No new version")
            End If
        End If
        ' The downloaded file is removed after a successful check, so only a failed check can
        ' leave it behind.
        My.Computer.FileSystem.DeleteFile(RealDirectoryPath() & "curversion.txt")
    End Sub

    ''' <summary>
    ''' Turns a YouTube watch?v= address into the v/ form: youtube.com/watch?v=abc gives
    ''' youtube.com/v/abc, and other text gives "".
    ''' </summary>
    Public Function YouTubeVideoNameDecode(ByVal url As String) As String
        ' The feature=player_embedded& part is stripped first, so it does not end up in the v/
        ' address.
        url = Replace(url, "feature=player_embedded" & "&", "")
        If (url.IndexOf("youtube") <> -1) And url.IndexOf("watch?v=") <> -1 Then
            ' Only the text before the first watch?v= and the piece after it are joined, so
            ' anything after a second watch?v= is dropped.
            Dim URLs() As String = Split(url, "watch?v=")
            Return URLs(0) & "v/" & URLs(1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Reverses YouTubeVideoNameDecode, turning the first v/ into watch?v=; text without youtube or
    ''' v/ gives "".
    ''' </summary>
    Public Function YouTubeVideoNameEncode(ByVal url As String) As String
        If (url.IndexOf("youtube") <> -1) And url.IndexOf("v/") <> -1 Then
            Dim URLs() As String = Split(url, "v/")
            Return URLs(0) & "watch?v=" & URLs(1)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' A case-sensitive prefix test, so http and https addresses both count, and HTTP in upper case
    ''' does not.
    ''' </summary>
    Public Function IsURL(ByVal thename As String) As Boolean
        If thename.StartsWith("http") Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Downloads a picture into DirForPic under a new name built from country, year and a random
    ''' number, returning the local path, or the original URL when the download fails.
    ''' </summary>
    Public Function LocalPicFilenameFromURL(ByVal url As String, ByVal country As String, ByVal year As String) As String
        Dim Ending As String = ES.IdentifyExt(url)
        Dim FinalFile As String
        ' The two branches differ only in whether a backslash is needed; each draws new random
        ' suffixes until no file of that name exists.
        If Right(DirForPic, 1) <> "\" Then
            FinalFile = DirForPic & "\" & ES.AddRndNumberToFilename(country & year, Ending)
            While My.Computer.FileSystem.FileExists(FinalFile) = True
                FinalFile = DirForPic & "\" & ES.AddRndNumberToFilename(country & year, Ending)
            End While
        Else
            FinalFile = DirForPic & ES.AddRndNumberToFilename(country & year, Ending)
            While Not FileSystem.Dir(FinalFile, FileAttribute.Normal) = ""
                FinalFile = DirForPic & ES.AddRndNumberToFilename(country & year, Ending)
            End While
        End If
        Try
            ' Arguments are empty credentials, no progress dialog, a 60,000 ms timeout and
            ' overwrite allowed.
            My.Computer.Network.DownloadFile(url, FinalFile, "", "", False, 60000, True)
            Return FinalFile
        Catch exp As Exception
            ' Returning the URL unchanged lets the caller keep the remote link when no local copy
            ' could be made.
            Return url
        End Try
    End Function

    ''' <summary>
    ''' Downloads an image into memory and decodes it; when remote images are turned off and
    ''' bypassoption is False, or the download or decoding fails, the brokenlink resource is
    ''' returned instead.
    ''' </summary>
    Public Function RemoteImageToPicture(ByVal fileurl As String, Optional ByVal bypassoption As Boolean = False) As Image
        If ShowRemoteImages = True Or bypassoption = True Then
            Try
                Return New Bitmap(New System.IO.MemoryStream(New WebClient().DownloadData(fileurl)))
            Catch ex As Exception
                Return My.Resources.brokenlink
            End Try
        Else
            Return My.Resources.brokenlink
        End If
    End Function

    ''' <summary>
    ''' Returns a thumbnail for a Multimedia row, building it once from the local file or URL in
    ''' Link and caching it as a PNG.
    ''' </summary>
    Public Function ThumbPicture(ByVal id As String) As Image
        ' A missing row gives the nopic resource; a non-numeric id throws in CInt before the
        ' lookup.
        Dim Multirow As ContestsDataSet.MultimediaRow = MainWindow.ContestsDataSet.Multimedia.FindByID(CInt(id))
        If Multirow Is Nothing Then
            Return My.Resources.nopic
        Else
            Try
                ' If the thumb folder cannot be created, no thumbnail is built and a placeholder
                ' is returned: webfileicon for URLs, nopreview128 otherwise.
                If Not My.Computer.FileSystem.DirectoryExists(RealDirectoryPath() & "thumb") Then My.Computer.FileSystem.CreateDirectory(RealDirectoryPath() & "thumb")
            Catch exp As Exception
                If IsURL(Multirow.Link) Then
                    Return My.Resources.webfileicon
                End If
                Return My.Resources.nopreview128
            End Try
            ' Thumbnails are cached as thumb\<id>.png and built only when that file is missing, so
            ' deleting the file forces a rebuild. The files are read and written through a
            ' FileStream, and the returned image is a copy that keeps no file open.
            If My.Computer.FileSystem.FileExists(RealDirectoryPath() & "thumb\" & id & ".png") = False Then
                Dim ThumbBox As PictureBox = New PictureBox
                Dim SourceImage As Image
                ' The box is 200 by 200 and in Zoom mode centres the scaled image, so every saved
                ' thumbnail is 200 by 200 with blank bands where the aspect ratio differs.
                Dim NewWidth = 200
                Dim NewHeight = 200
                ThumbBox.Height = NewHeight
                ThumbBox.Width = NewWidth
                ThumbBox.SizeMode = PictureBoxSizeMode.Zoom
                'this line is important or you will take an error
                ThumbBox.Visible = False
                Dim thumbFunc As New Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)

                If IsURL(Multirow.Link) Then
                    Try
                        SourceImage = New Bitmap(New System.IO.MemoryStream(New WebClient().DownloadData(Multirow.Link)))
                    Catch exp As Exception
                        Return My.Resources.brokenlink
                    End Try
                Else
                    Try
                        Using PictureStream As New FileStream(ES.FilenameUnited(Multirow.Link, "Picture"), FileMode.Open, FileAccess.Read)
                            SourceImage = New Bitmap(Image.FromStream(PictureStream))
                        End Using
                    Catch exp As Exception
                        Return My.Resources.nopreview128
                    End Try
                End If
                ' The thumbnail keeps the source aspect ratio at 200 pixels wide: a 400 by 300
                ' source gives 1.333 and a height of 150.
                Dim resizeF = System.Convert.ToDecimal((SourceImage.Width / SourceImage.Height))
                Dim NewThumb As System.Drawing.Image = SourceImage.GetThumbnailImage(NewWidth, System.Convert.ToInt32(NewWidth / resizeF), thumbFunc, Nothing)
                ThumbBox.Image = NewThumb
                ' The bitmap takes the box's client size, so the PictureBox layout, not the
                ' thumbnail size, fixes the saved dimensions.
                Dim b As New Bitmap(ThumbBox.ClientSize.Width, ThumbBox.ClientSize.Height)

                ThumbBox.DrawToBitmap(b, ThumbBox.ClientRectangle)
                Try
                    Using ThumbStream As New FileStream(RealDirectoryPath() & "thumb\" & id & ".png", FileMode.Create)
                        b.Save(ThumbStream, Imaging.ImageFormat.Png)
                    End Using
                    SourceImage.Dispose()
                    ThumbBox.Dispose()
                    ' The new bitmap is returned only after the PNG has been written; if saving
                    ' fails a placeholder is returned instead.
                    Return b
                Catch exp As Exception
                    If IsURL(Multirow.Link) Then
                        Return My.Resources.webfileicon
                    Else
                        Return My.Resources.nopreview128
                    End If
                End Try
            Else
                ' A cached thumbnail is loaded through a read-only stream and copied into a new
                ' Bitmap before the stream closes.
                Using ThumbStream As New FileStream(RealDirectoryPath() & "thumb\" & id & ".png", FileMode.Open, FileAccess.Read)
                    Return New Bitmap(Image.FromStream(ThumbStream))
                End Using
            End If
        End If
    End Function

    ''' <summary>
    ''' Abort callback required by GetThumbnailImage; it returns True.
    ''' </summary>
    Public Function ThumbnailCallback() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Guesses an image extension in lower case from a file name or URL, falling back to jpg.
    ''' </summary>
    Public Function IdentifyExt(ByVal filename As String) As String
        filename = LCase(filename)
        Dim ImgType As String() = filename.Split(".")
        ' Split always returns at least one piece, so the check on the last piece always runs:
        ' photo.JPEG gives jpeg, and a.gif gives gif.
        If ImgType.Length > 0 Then
            If ImgType(ImgType.Length - 1).Length = 3 Or ImgType(ImgType.Length - 1).Length = 4 Then
                Return ImgType(ImgType.Length - 1)
            End If
        End If
        ' Reached when the last piece is not 3 or 4 characters long: pic.jpg?size=2 ends in
        ' jpg?size=2, contains jpg and gives jpg; a name with none of these words also gives jpg.
        If filename.Contains("jpg") Then
            Return "jpg"
        ElseIf filename.Contains("jpeg") Then
            Return "jpg"
        ElseIf filename.Contains("gif") Then
            Return "gif"
        ElseIf filename.Contains("png") Then
            Return "png"
        ElseIf filename.Contains("bmp") Then
            Return "bmp"
        Else
            Return "jpg"
        End If
    End Function

    ''' <summary>
    ''' Opens descriptions.txt from the program folder in its associated program, waits for that
    ''' program to close, then reloads the lines into the given combo box.
    ''' </summary>
    Public Sub OpenDescriptions(ByVal whatlist As ComboBox)
        ' An empty file is created first so there is always something to open; Dispose releases
        ' the handle File.Create leaves open.
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\descriptions.txt") Then IO.File.Create(My.Application.Info.DirectoryPath & "\descriptions.txt").Dispose()
        Try
            Dim EditorProcess As New Process
            EditorProcess.StartInfo.FileName = My.Application.Info.DirectoryPath & "\descriptions.txt"
            EditorProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            ' The call blocks on WaitForExit until the editor is closed, so any edits are in the
            ' file before it is re-read.
            EditorProcess.Start()
            EditorProcess.WaitForExit()
            EditorProcess.Close()
            ' Any failure while starting, waiting or reading is reported with one generic message.
            ReadListsFromFiles(My.Application.Info.DirectoryPath & "\descriptions.txt", whatlist)
        Catch
            MessageBox.Show("Could not start process ", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the combo box items with the file's lines in file order; a missing file leaves the
    ''' list empty.
    ''' </summary>
    Public Sub ReadListsFromFiles(ByVal whatfile As String, ByVal whatlist As ComboBox)
        whatlist.Items.Clear()
        ' Sorting is switched off so the items keep the order of the lines in the file.
        whatlist.Sorted = False
        If IO.File.Exists(whatfile) Then
            Dim lists As IO.StreamReader = New IO.StreamReader(whatfile)
            While lists.Peek <> -1
                whatlist.Items.Add(lists.ReadLine())
            End While
            lists.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a Multimedia row holds exactly this link.
    ''' </summary>
    Public Function MultimediaFileExists(ByVal link As String) As Boolean
        Dim tempv As New DataView(MainWindow.ContestsDataSet.Multimedia)
        ' Apostrophes are doubled so the link can sit inside the quoted filter literal.
        tempv.RowFilter = "Link = " & "'" & Replace(link, "'", "''") & "'"
        If tempv.Count > 0 Then
            For i As Integer = 0 To tempv.Count - 1
                ' A RowFilter comparison follows the table's CaseSensitive setting, so each
                ' matched row's column 3 is compared again with = before True is returned.
                If tempv.Item(i)(3).ToString = link Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the zero-based entry of a comma-separated list: "3,7,12" with part 1 gives "7"; a
    ''' part past the end throws.
    ''' </summary>
    Public Function GetSyntelestisID(ByVal wholestring As String, ByVal part As Byte) As String
        Dim Syntelestis() As String = Split(wholestring, ",")
        Return Syntelestis(part)
    End Function

    ''' <summary>
    ''' Counts the entries of a comma-separated list; "" still counts as 1, and more than 255
    ''' entries do not fit the Byte result.
    ''' </summary>
    Public Function GetSyntelestisTotal(ByVal wholestring As String) As Byte
        Dim Syntelestis() As String = Split(wholestring, ",")
        Return Syntelestis.Count
    End Function

    ''' <summary>
    ''' The folder the export for version 5 (Update5) is written to: the program folder, without a
    ''' trailing backslash, since the caller appends "\" and the file name.
    ''' </summary>
    Public Function ES5DirectoryPath() As String
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>
    ''' The program folder with exactly one trailing backslash, so callers can append names such as
    ''' thumb\ or curversion.txt directly.
    ''' </summary>
    Public Function RealDirectoryPath() As String
        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            Return My.Application.Info.DirectoryPath
        Else
            Return My.Application.Info.DirectoryPath & "\"
        End If
    End Function

End Module
