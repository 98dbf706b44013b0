' Derives a registration code from drive 0. GetDiskCode reads the drive through the native
' DiskID.DLL, choosing the NT or 9X entry point from IsWinNT, and sums the 257 returned Int32
' values into a decimal string. GetCurRegCode and GetAllRegCode run such a string through
' GetEncode and keep its middle ten characters. GetEncode and GetDecode assign shared Base64
' fields before each Base64 call.
Imports System.Runtime.InteropServices
Public Class DiskID

    Private Structure DRIVER_INFO_OK
        Public ModalNumber() As Byte
        Public SerialNumber() As Byte
        Public ControlNum() As Byte
        Public DriveType As Long
        Public Cylinders As Long
        Public Heads As Long
        Public Sectors As Long
    End Structure

#Region " 外部函数 "

    <DllImport("DiskID.DLL", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True, _
               EntryPoint:="IsWinNT")> _
    Private Shared Function IsWinNT() As Int32
    End Function


    <DllImport("DiskID.DLL", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True, _
               EntryPoint:="ReadPhysicalDrive9X")> _
    Private Shared Function ReadPhysicalDrive9X(ByVal driveID As Int32, _
                                                ByRef buffer As Int32, _
                                                ByVal bufLen As Int32) As Int32
    End Function


    <DllImport("DiskID.DLL", _
               CharSet:=CharSet.Ansi, _
               SetLastError:=True, _
               ExactSpelling:=True, _
               EntryPoint:="ReadPhysicalDriveInNT")> _
    Private Shared Function ReadPhysicalDriveInNT(ByVal driveID As Int32, _
                                                  ByRef buffer As Int32, _
                                                  ByVal bufLen As Int32) As Int32
    End Function


#End Region

    Public Sub New()

        ' Int32(256) allocates 257 elements, indices 0 to 256, which matches the 257-element
        ' copies in GetDiskCode.
        m_l_buffer = New Int32(256) {}
    End Sub

    Private m_l_buffer() As Int32

    ''' <summary>
    ''' Returns the array itself, so the caller's changes show up here. It holds zeros until
    ''' GetDiskCode has run.
    ''' </summary>
    Public ReadOnly Property DiskBuffer() As Int32()
        Get

            Return m_l_buffer
        End Get

    End Property

    Public Function GetDiskCode() As String
        Dim l_result As Int64
        Dim arr_1() As Int32
        Dim arr_2() As Int32

        arr_1 = New Int32(256) {}
        arr_2 = New Int32(256) {}


        ' An IsWinNT result of 1 selects the NT reader, and any other value selects the 9X reader.
        If (IsWinNT() = 1) Then
            l_result = ReadPhysicalDriveInNT(0, arr_1(0), 256)
        Else
            l_result = ReadPhysicalDrive9X(0, arr_1(0), 256)
        End If

        ' Both copies take all 257 elements, so DiskBuffer exposes the same raw values that are
        ' summed below.
        Array.Copy(arr_1, arr_2, 257)
        Array.Copy(arr_1, m_l_buffer, 257)


        Dim l_count As Int64
        Dim l_sum As Int64
        l_sum = 0
        ' An Int64 sum of 257 Int32 values cannot overflow. For example, a buffer starting 5, -2,
        ' 10 and otherwise zero gives "13".
        For l_count = 0 To arr_2.GetUpperBound(0)
            l_sum = l_sum + arr_2(l_count)
        Next l_count

        Return l_sum.ToString


    End Function

    Public Function GetCurRegCode() As String

        Dim dc As String
        dc = Me.GetDiskCode
        dc = Me.GetEncode(dc)
        If dc.Length > 10 Then
            ' This keeps the middle ten characters. For length 16 the start is (16 - 10) / 2 = 3.
            ' Because / yields a Double, length 17 gives 3.5, which rounds to even 4, and
            ' Substring(4, 10) still ends inside the string. Codes of ten characters or fewer are
            ' returned whole.
            dc = dc.Substring((dc.Length - 10) / 2, 10)
        End If
        Return dc

    End Function

    Public Function GetAllRegCode(ByVal dc As String) As String
        ' Applies the same encoding and middle-ten cut as GetCurRegCode to a disk code supplied by
        ' the caller.
        dc = Me.GetEncode(dc)
        If dc.Length > 10 Then
            dc = dc.Substring((dc.Length - 10) / 2, 10)
        End If
        Return dc
    End Function

    Public Function GetAllRegCode_Full(ByVal dc As String) As String
        Dim glngFlag1 As Integer, glngFlag2 As Integer, tempstr As String, tempstr2 As String
        tempstr = dc
        glngFlag1 = 0 : glngFlag2 = 0
        glngFlag1 = Mid(tempstr, 1, 4) : glngFlag2 = Mid(tempstr, 5)
        tempstr = "" : tempstr2 = ""
        tempstr = Chr(glngFlag1)
        tempstr2 = Chr(glngFlag2)
        tempstr = Me.GetEncode(tempstr)
        Return dc
    End Function

    Public Function GetEncode(ByRef mInput As String) As String

        ' These shared fields are reset on every call, so earlier assignments by other callers
        ' have no effect here.
        Base64.glngE = 333
        Base64.glngN = 2137
        Base64.glngD = 2629

        Dim Temp As String, i As Int16
        GetEncode = ""
        ' Digits, '-', space and ':' become letters and every other character is kept, so "12-3"
        ' becomes "ghpi" before Base64.Encode runs.
        For i = 1 To Len(mInput)
            Temp = Mid(mInput, i, 1)
            Select Case Temp
                Case "0"
                    Temp = "f"
                Case "1"
                    Temp = "g"
                Case "2"
                    Temp = "h"
                Case "3"
                    Temp = "i"
                Case "4"
                    Temp = "k"
                Case "5"
                    Temp = "l"
                Case "6"
                    Temp = "j"
                Case "7"
                    Temp = "m"
                Case "8"
                    Temp = "z"
                Case "9"
                    Temp = "q"
                Case "-"
                    Temp = "p"
                Case " "
                    Temp = "x"
                Case ":"
                    Temp = "o"
            End Select
            GetEncode = GetEncode + Temp
        Next
        GetEncode = Base64.Encode(GetEncode, Base64.glngN, Base64.glngD)
        Exit Function
    End Function

    Public Function GetDecode(ByRef mInput As String) As String
        Base64.glngE = 333
        Base64.glngN = 2137
        Base64.glngD = 2629
        Dim i As Short
        Dim TempStr As String
        Dim Temp As String

        TempStr = Base64.Decode(mInput, Base64.glngE, Base64.glngD)

        GetDecode = ""
        ' After Base64.Decode, each of f, g, h, i, j, k, l, m, o, p, q, x and z turns into its
        ' digit, '-', space or ':', and other characters are kept, so "ghpi" becomes "12-3".
        For i = 1 To Len(TempStr)
            Temp = Mid(TempStr, i, 1)
            Select Case Temp
                Case "f"
                    Temp = "0"
                Case "g"
                    Temp = "1"
                Case "h"
                    Temp = "2"
                Case "i"
                    Temp = "3"
                Case "k"
                    Temp = "4"
                Case "l"
                    Temp = "5"
                Case "j"
                    Temp = "6"
                Case "m"
                    Temp = "7"
                Case "z"
                    Temp = "8"
                Case "q"
                    Temp = "9"
                Case "p"
                    Temp = "-"
                Case "x"
                    Temp = " "
                Case "o"
                    Temp = ":"
            End Select
            GetDecode = GetDecode + Temp
        Next
        Exit Function
    End Function

End Class
