Option Strict Off
Option Explicit On

Module modWinApi
    ''' <summary>
    ''' The public Byte() overload is the one PlayCCT binds to, passing the WAV data held in memory;
    ''' the private String overload takes a name instead.
    ''' </summary>
    Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As Byte(), ByVal hmod As IntPtr, ByVal flags As Integer) As Integer
    Private Declare Function PlaySound Lib "winmm.dll" Alias _
       "PlaySoundA" (ByVal lpszName As String, ByVal hModule As _
                     Integer, ByVal dwFlags As Integer) As Integer
    '---- Parameter types for the above function ----
    Public Const SND_SYNC = &H0
    Public Const SND_ASYNC = &H1
    Public Const SND_MEMORY = &H4
    Public Const SND_ALIAS = &H10000
    Public Const SND_NODEFAULT = &H2
    Public Const SND_FILENAME = &H20000
    Public Const SND_RESOURCE = &H40004

    ''' <summary>
    ''' Appended to Application.StartupPath, hence the leading backslash.
    ''' </summary>
    Public Const SOUND_CCT As String = "\CCT.wav"
    Public wavCCT() As Byte
    Public Const BLOCK_SIZE As Integer = 4096

    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpClassName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpWindowName As String) As Integer
    Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As Integer, ByRef lpdwProcessId As Integer) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Const WM_CLOSE As Integer = &H10
    Private Declare Function DoFileDownload Lib "shdocvw.dll" Alias "DoFileDownload" (ByVal lpszFile As String) As Integer

    ''' <summary>
    ''' ANSI INI-file readers and writer; GetPrivateProfileString fills a caller-allocated String
    ''' buffer up to nSize characters.
    ''' </summary>
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Const HWND_NOTOPMOST As Short = -2
    Public Const HWND_TOPMOST As Short = -1
    Public Const SWP_NOMOVE As Short = &H2S
    Public Const SWP_NOSIZE As Short = &H1S
    Public Const SWP_SHOWWINDOW As Short = &H40S

    ''' <summary>
    ''' Loads the whole sound file into wavCCT in 4096-byte blocks. OpenOrCreate creates a missing
    ''' file empty, which leaves wavCCT as a single zero byte.
    ''' </summary>
    Public Sub LoadSound()
        Dim soundFile As IO.FileStream
        Dim soundReader As IO.BinaryReader

        Dim aByte(BLOCK_SIZE) As Byte
        ReDim wavCCT(0)
        soundFile = New IO.FileStream(Application.StartupPath & SOUND_CCT, IO.FileMode.OpenOrCreate)
        soundReader = New IO.BinaryReader(soundFile)

        Dim startPos As Integer
        aByte = soundReader.ReadBytes(BLOCK_SIZE)
        While aByte.Length > 0

            ' Each block is copied over the array's last element before it grows. A 5000-byte file
            ' gives 4097 elements after the first block and 5001 after the second: the file bytes
            ' plus one trailing zero.
            startPos = wavCCT.Length - 1
            ReDim Preserve wavCCT(wavCCT.Length + aByte.Length - 1)
            Array.Copy(aByte, 0, wavCCT, startPos, aByte.Length)
            aByte = soundReader.ReadBytes(BLOCK_SIZE)
        End While
        soundReader.Close()
        soundFile.Close()
    End Sub

    ''' <summary>
    ''' LoadSound must run first, or wavCCT is Nothing. With SND_ASYNC the call returns at once
    ''' while playback reads wavCCT from memory, so the array should stay in place until the sound
    ''' ends; errors are ignored.
    ''' </summary>
    Public Sub PlayCCT()
        On Error Resume Next

        ' Play the sound
        PlaySound(wavCCT, IntPtr.Zero, SND_ASYNC Or SND_MEMORY)
    End Sub

    '' Make the window's topmost if TRUE and and no-topmost if FALSE
    Public Function showOnTop(ByVal inHwnd As Integer, ByVal showWindow As Boolean) As Integer
        On Error Resume Next

        ' True makes the window topmost and shows it; False only drops the topmost state, without
        ' moving, resizing or showing it.
        If showWindow Then
            SetWindowPos(inHwnd, HWND_TOPMOST, 0, 0, 0, 0, SWP_SHOWWINDOW Or SWP_NOMOVE Or SWP_NOSIZE)
        Else
            SetWindowPos(inHwnd, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
        End If
    End Function

    Public Function releaseShowOnTop(ByVal inHwnd As Integer) As Integer
        On Error Resume Next
        ' Same as showOnTop with False, except that SWP_SHOWWINDOW also shows the window.
        SetWindowPos(inHwnd, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_SHOWWINDOW Or SWP_NOMOVE Or SWP_NOSIZE)
    End Function

    Public Sub downloadFile(ByVal inFilename As String)
        On Error Resume Next
        ' Passes inFilename to DoFileDownload; any failure is ignored by On Error Resume Next.
        DoFileDownload(inFilename)
    End Sub

    Public Function getCompName() As String
        On Error GoTo errorHandler
        ' Sent by logon as the computer name; any failure is logged and gives "DEFAULT".
        getCompName = Environment.MachineName.ToString().Trim()

        Exit Function
errorHandler:
        writeLog(Date.Now & " modWinApi: getCompName:~ " & Err.Number & "  " & Err.Description)
        getCompName = "DEFAULT"
    End Function

End Module
