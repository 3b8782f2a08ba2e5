Imports System.Drawing
Imports System.IO

''' <summary>
''' Keeps settings as one value per line in three files under the working directory: mainset.dat,
''' liveset.dat and playset.dat.
''' </summary>
Public Class PersistantStore

    'class variables
    Private workingDir As String
    Private workingIn As StreamReader
    Private workingOut As StreamWriter

    'Local variables for file access
    Private optShowOnStart As Boolean
    Private optAutoDock As Boolean
    Private optAlbumArt As Boolean
    Private optOpacity As Boolean
    Private optAlwaysTop As Boolean
    Private optAutoPlay As Boolean
    Private optHideOnLink As Boolean
    Private optUseFading As Boolean
    Private valOpacity As Integer
    Private valDockDistance As Integer
    Private valTop As Integer
    Private valLeft As Integer
    Private strTitle As String
    Private valVolume As Integer
    Private clrBackColor As System.Drawing.Color

    Private createFile As Boolean


    'property
    Public Property WorkingDirectory() As String
        Get
            Return workingDir
        End Get
        Set(ByVal value As String)
            ' Adds a trailing separator ("\" on Windows) so file names can be joined straight on.
            ' For example, "C:\Music\PodCastPlayer" becomes "C:\Music\PodCastPlayer\". A value of
            ' Nothing throws here.
            If value.EndsWith(Path.DirectorySeparatorChar) Then
                workingDir = value
            Else
                workingDir = value.Insert(value.Length, Path.DirectorySeparatorChar)
            End If
        End Set
    End Property

    'constructor
    Public Sub New()
        ' Sets defaults and the working directory, so the store can be used straight away.
        Call DefaultValues()
    End Sub


    'software engine

    'Does the file exist with the correct number of records on file
    Private Function CreateStore(ByVal CheckFile As String) As Boolean
        ' Returns True only when the file was missing and has just been created empty. The file is
        ' closed again so it can be opened later.
        Dim TempFile As FileStream
        Dim createFile As Boolean = False

        'put working folder and filename together
        CheckFile = CheckFile.Insert(0, workingDir)

        'If file does not exist then create file
        If Not My.Computer.FileSystem.FileExists(CheckFile) Then
            TempFile = File.Create(CheckFile)
            createFile = True
            'I assume that the store file is not open here
            TempFile.Close()
            TempFile.Dispose()
        End If
        Return createFile

    End Function

    ''' <summary>
    ''' Returns False for a file that was just created, and no reader is opened in that case. On
    ''' True, the caller must call ReadClose.
    ''' </summary>
    Public Function ReadStore(ByVal FileName As String) As Boolean
        'does the file exist?
        Dim BlankFile As Boolean = CreateStore(FileName)

        'if the file was just created there is no need to open the file
        If BlankFile Then
            Return False
        Else
            'open the store to read
            workingIn = My.Computer.FileSystem.OpenTextFileReader(workingDir & FileName)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Overwrites the whole file each time. Every call must be matched by WriteClose before the
    ''' file is opened again.
    ''' </summary>
    Public Sub WriteStore(ByVal FileName As String, Optional ByVal CheckStore As Boolean = True)
        'open the store to write @param1=filename,@param2=open in place
        workingOut = My.Computer.FileSystem.OpenTextFileWriter(workingDir & FileName, False)

    End Sub

    Public Sub ReadClose()
        'close store after reading
        workingIn.Close()
    End Sub

    Public Sub WriteClose()
        'close store after writing
        workingOut.Close()
    End Sub

    Public ReadOnly Property EndOfFile() As Boolean
        Get
            Return workingIn.EndOfStream
        End Get
    End Property

    ''' <summary>
    ''' Returns "" at the end of the file instead of Nothing.
    ''' </summary>
    Public Function ReadRecord() As String
        If workingIn.EndOfStream Then
            Return ""
        Else
            Return workingIn.ReadLine
        End If
    End Function

    ''' <summary>
    ''' Pass False for the last record so the file does not end with a newline.
    ''' </summary>
    Public Sub WriteRecord(ByVal RecordString As String, Optional ByVal NewLine As Boolean = True)
        With workingOut
            .Write(RecordString)
            If NewLine Then
                .WriteLine()
            End If
        End With
    End Sub

    'utilities    
    Public Sub GetMainSettings()
        ' The records must stay in the same order as in SaveMainSettings.
        If ReadStore("mainset.dat") Then
            ' If a line cannot be converted, that field keeps its current value and reading
            ' carries on.
            On Error Resume Next
            optShowOnStart = ReadRecord()
            optAutoDock = ReadRecord()
            optAlbumArt = ReadRecord()
            optOpacity = ReadRecord()
            valOpacity = ReadRecord()
            valDockDistance = ReadRecord()
            optAutoPlay = ReadRecord()
            optHideOnLink = ReadRecord()
            optUseFading = ReadRecord()
            optAlwaysTop = ReadRecord()
            ' The colour is stored as a signed ARGB integer. White is saved as "-1".
            clrBackColor = Color.FromArgb(ReadRecord())

            ReadClose()
        Else
            ' A freshly created, empty file is filled with the current values.
            Call SaveMainSettings()
        End If
    End Sub

    Public Sub SaveMainSettings()
        WriteStore("mainset.dat")
        WriteRecord(optShowOnStart.ToString)
        WriteRecord(optAutoDock.ToString)
        WriteRecord(optAlbumArt.ToString)
        WriteRecord(optOpacity.ToString)
        WriteRecord(valOpacity.ToString)
        WriteRecord(valDockDistance.ToString)
        WriteRecord(optAutoPlay.ToString)
        WriteRecord(optHideOnLink.ToString)
        WriteRecord(optUseFading.ToString)
        WriteRecord(optAlwaysTop.ToString)
        WriteRecord(CStr(clrBackColor.ToArgb), False)
        WriteClose()
    End Sub

    ''' <summary>
    ''' A line that is not a number, as in a file left empty by an earlier run, keeps that field's
    ''' current value, and the file is still closed. If the file was just created, the current
    ''' values stay as they are and nothing is written.
    ''' </summary>
    Public Sub GetLiveSettings()
        If ReadStore("liveset.dat") Then
            On Error Resume Next
            valLeft = ReadRecord()
            valTop = ReadRecord()
            strTitle = ReadRecord()
            ReadClose()
        End If
    End Sub

    Public Sub SaveLiveSettings()
        WriteStore("liveset.dat")
        WriteRecord(valLeft.ToString)
        WriteRecord(valTop.ToString)
        WriteRecord(strTitle, False)
        WriteClose()
    End Sub

    Public Sub GetPlaySettings()
        If ReadStore("playset.dat") Then
            ' A line that is empty or not a number keeps the current volume.
            On Error Resume Next
            valVolume = CInt(ReadRecord())
            ReadClose()
        End If
    End Sub

    Public Sub SavePlaySettings()
        WriteStore("playset.dat")
        WriteRecord(valVolume.ToString)
        WriteClose()
    End Sub

    'properties
    Public Property ShowOnStart() As Boolean
        Get
            Return optShowOnStart
        End Get
        Set(ByVal value As Boolean)
            optShowOnStart = value
        End Set
    End Property

    Public Property AutoDock() As Boolean
        Get
            Return optAutoDock
        End Get
        Set(ByVal value As Boolean)
            optAutoDock = value
        End Set
    End Property

    Public Property UseAlbumArt() As Boolean
        Get
            Return optAlbumArt
        End Get
        Set(ByVal value As Boolean)
            optAlbumArt = value
        End Set
    End Property

    Public Property UseTransparency() As Boolean
        Get
            Return optOpacity
        End Get
        Set(ByVal value As Boolean)
            optOpacity = value
        End Set
    End Property

    Public Property AlwaysOnTop() As Boolean
        Get
            Return optAlwaysTop
        End Get
        Set(ByVal value As Boolean)
            optAlwaysTop = value
        End Set
    End Property

    Public Property TransparencyLevel() As Integer
        Get
            Return valOpacity
        End Get
        Set(ByVal value As Integer)
            valOpacity = value
        End Set
    End Property

    Public Property DockDistanceLevel() As Integer
        Get
            Return valDockDistance
        End Get
        Set(ByVal value As Integer)
            valDockDistance = value
        End Set
    End Property

    Public Property AutoPlay() As Boolean
        Get
            Return optAutoPlay
        End Get
        Set(ByVal value As Boolean)
            optAutoPlay = value
        End Set
    End Property

    Public Property HideOnLink() As Boolean
        Get
            Return optHideOnLink
        End Get
        Set(ByVal value As Boolean)
            optHideOnLink = value
        End Set
    End Property

    Public Property UseFading() As Boolean
        Get
            Return optUseFading
        End Get
        Set(ByVal value As Boolean)
            optUseFading = value
        End Set
    End Property

    Public Property BackColor() As System.Drawing.Color
        Get
            Return clrBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            clrBackColor = value
        End Set
    End Property

    Public Property LeftPosition() As Integer
        Get
            Return valLeft
        End Get
        Set(ByVal value As Integer)
            valLeft = value
        End Set
    End Property

    Public Property TopPosition() As Integer
        Get
            Return valTop
        End Get
        Set(ByVal value As Integer)
            valTop = value
        End Set
    End Property

    Public Property TitleString() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property

    Public Property Volume() As Integer
        Get
            Return valVolume
        End Get
        Set(ByVal value As Integer)
            valVolume = value
        End Set
    End Property

    ''' <summary>
    ''' Resets the values in memory only. Files on disk are left as they are until one of the Save
    ''' methods runs.
    ''' </summary>
    Public Sub DefaultValues()
        optShowOnStart = False
        optAutoDock = False
        optAlbumArt = False
        optOpacity = True
        optAlwaysTop = False
        optAutoPlay = True
        optHideOnLink = False
        optUseFading = True
        clrBackColor = System.Drawing.Color.White
        valOpacity = 80
        valDockDistance = 10
        valTop = 400
        valLeft = 750
        strTitle = My.Resources.PODCASTS
        valVolume = 11

        ' The folder is My Music\PodCastPlayer, created if it is missing. It already ends with
        ' the separator, so the setter adds nothing.
        Dim strAppPath As String = My.Computer.FileSystem.SpecialDirectories.MyMusic
        strAppPath = Path.Combine(strAppPath, "PodCastPlayer") & Path.DirectorySeparatorChar

        If Not System.IO.Directory.Exists(strAppPath) Then
            System.IO.Directory.CreateDirectory(strAppPath)
        End If

        Me.WorkingDirectory = strAppPath
    End Sub


End Class
