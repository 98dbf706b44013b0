''' <summary>
''' Shared helpers that turn values into SQL literal text, format numbers, and find or create a
''' working temp folder, plus CMyErr, which carries error details and an affected-row count. NullStr
''' and NullStr2 give the text NULL for missing values.
''' </summary>
Module ModPub
    Public Function NullStr(ByVal var As String, Optional ByVal isStrOrDate As Boolean = False) As String
        ' A String compared with Nothing also matches "", so an empty string gives NULL too. With
        ' isStrOrDate, "it's" becomes 'it''s'.
        If var = Nothing Then
            Return "NULL"
        Else
            If isStrOrDate Then
                Return "'" & var.Replace("'", "''") & "'"
            End If
            Return var
        End If
    End Function
    '在ID型数字值为空时，可以得到"Null"，否则返回原值                                         
    Public Function NullStr2(ByVal var As Long) As String
        ' Zero and negative ids both give NULL.
        If var > 0 Then
            Return var
        Else
            Return "NULL"
        End If
    End Function
    '输出000.00型数字
    Public Function NumStr(ByVal var As String, Optional ByVal NumPoint As Integer = 2) As String
        ' Non-numeric input reaches the end without a Return, so the caller gets Nothing. For
        ' example, "3.14159" with NumPoint 2 gives "3.14", and any NumPoint other than 0 to 3
        ' gives four decimals.
        If IsNumeric(var) Then
            Select Case NumPoint
                Case 0
                    ' CLng rounds half to even, so "2.5" gives "2".
                    Return CLng(var)
                Case 1
                    Return Format(CDec(var), "0.0")
                Case 2
                    Return Format(CDec(var), "0.00")
                Case 3
                    Return Format(CDec(var), "0.000")
                Case Else
                    Return Format(CDec(var), "0.0000")
            End Select
        End If
    End Function
    Public Function GetTmpPath() As String
        Dim disPath As String = ""
        ' If the system temp path can't be read, the tmp folder under the program directory is
        ' used instead.
        Try
            disPath = System.IO.Path.GetTempPath() + "driverschool\"
        Catch ex As System.Security.SecurityException
            disPath = Application.StartupPath + "\tmp\"
        Catch ex As Exception
            disPath = Application.StartupPath + "\tmp\"
        End Try


        If Not System.IO.Directory.Exists(disPath) Then
            System.IO.Directory.CreateDirectory(disPath)
        End If
        Return disPath
    End Function
End Module
Public Class CMyErr
    Public ErrNum As Long                     '错误编号
    Public ErrDescription As String           '错误描述
    Public AffectedNum As Long                '受影响行数

    Public Sub New(ByVal err As ErrObject, ByVal affectedNum As Long)
        Me.ErrNum = err.Number
        Me.ErrDescription = err.Description
        Me.AffectedNum = affectedNum
    End Sub
    Public Sub New()
    End Sub
End Class
