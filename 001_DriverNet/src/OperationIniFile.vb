' Wraps the Win32 ANSI profile functions to read, write and delete entries of one INI file, whose
' path is set by the constructor or through File. Every call passes that path straight to
' kernel32, so File must be set first; a relative path is resolved by Windows against its own
' folder.
Imports System.Runtime.InteropServices
Public Class OperationIniFile
    Public iFile As String
    Public Property File() As String
        Get
            File = iFile
        End Get
        Set(ByVal Value As String)
            iFile = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal iFilePath As String)
        MyBase.New()
        File = iFilePath
    End Sub

    Public Sub DeleteSection(ByVal Section As String)
        ' A null key makes WritePrivateProfileString delete the whole section.
        WritePrivateProfileString(Section, vbNullString, "", File)
    End Sub

    Public Sub SaveSetting(ByVal Section As String, ByVal Key As String, _
                        ByVal Value As String)
        WritePrivateProfileString(Section, Key, Value, File)
    End Sub

    Public Function GetSetting(ByVal Section As String, ByVal KeyName As String) As String
        Dim RetVal As Short
        Dim sBuffer As String
        ' The return value counts the characters copied without the terminating NUL, so Left trims
        ' the padding. A value longer than 127 characters is cut off, and a missing key yields the
        ' empty default and 0, so "" is returned.
        sBuffer = Space(128)
        RetVal = GetPrivateProfileString(Section, _
                                     KeyName, "", sBuffer, Len(sBuffer), File)
        If RetVal > 0 Then
            GetSetting = Left(sBuffer, RetVal)
        Else
            GetSetting = ""
        End If
    End Function


    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias _
                        "GetPrivateProfileStringA" _
                        (ByVal lpApplicationName As String, _
                        ByVal lpKeyName As String, _
                        ByVal lpDefault As String, _
                        ByVal lpReturnedString As String, _
                        ByVal nSize As Short, _
                        ByVal lpFileName As String) As Short

    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias _
                        "WritePrivateProfileStringA" (ByVal Appname As String, _
                        ByVal KeyName As String, _
                        ByVal NewString As String, _
                        ByVal Filename As String) As Short

End Class
