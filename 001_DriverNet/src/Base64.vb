''' <summary>
''' Builds a small RSA-style key set from two random primes below 1000 and uses it to turn text into
''' Base64 strings of modular powers. GenKey repeats prime picking, an exponent from Euler and a
''' round-trip check with Mult until a set passes, then writes it into the shared Key fields. Fixed
''' arguments or the glng strings can replace that set. Encode and Decode apply Mult to each
''' character code and need a matching exponent and modulus from the caller.
''' </summary>
Module Base64

''' <summary>
''' Fallback key values, copied into the Key fields when GenKey runs with rand False and all three
''' sp arguments zero.
''' </summary>
Public glngE As String
Public glngN As String
Public glngD As String

''' <summary>
''' These are untyped, so they hold Object; GenKey stores D in KeyN, E in KeyE and the modulus N in
''' KeyD.
''' </summary>
Public KeyE
Public KeyN
Public KeyD As Integer

''' <summary>
''' A character's zero-based position in this alphabet is its 6-bit value.
''' </summary>
Private Const Base64 = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/"

Public Sub GenKey(Optional ByRef rand As Boolean = False, Optional ByRef spN As Integer = 0, Optional ByRef spE As Integer = 0, Optional ByRef spD As Integer = 0)
    ' A key set is kept only when 255 survives Mult with D and then E; Mult reduces modulo N, so
    ' the check can pass only when N exceeds 255.
    Const MaxN = 255
    Dim p As Integer
    Dim q As Integer
    Dim N As Integer
    Dim PhiN As Integer
    Dim E As Integer
    Dim D As Integer
    Dim C As Integer
    Randomize()
    ' A runtime error jumps to ErrOut, which sits just before the loop, so the search starts over
    ' with new primes.
    On Error GoTo ErrOut
ErrOut:
    Do
        Do
            ' Candidates run from 0 to 1000 and are redrawn until IsPrime accepts them.
            p = Rnd() * 1000 \ 1
        Loop While Not (IsPrime(p))
        Do
            q = Rnd() * 1000 \ 1
        Loop While Not (IsPrime(q))
        N = p * q \ 1
        PhiN = (p - 1) * (q - 1) \ 1
        E = Rnd() * N \ 1
        ' E of 0 or 1 gives no usable key, so a new set is drawn.
        If E = 0 Or N = 0 Or E = 1 Then GoTo again
        D = Euler(PhiN, E)
        If D = 0 Or D = 1 Then GoTo again
        C = Mult(MaxN, D, N)
        If Mult(C, E, N) = MaxN Then Exit Do
        Application.DoEvents()
again:
    Loop
    ' The loop leaves only through the passed check, so this stores the found set.
    If Mult(C, E, N) = MaxN Then
        KeyN = D
        KeyE = E
        KeyD = N
    End If
    ' With rand False the generated set is replaced by spN, spE and spD, or by the glng strings
    ' when all three are zero.
    If Not rand Then
        KeyN = spN
        KeyE = spE
        KeyD = spD
        If spN = 0 And spE = 0 And spD = 0 Then
            KeyN = glngN
            KeyE = glngE
            KeyD = glngD
        End If
    End If
End Sub

''' <summary>
''' Runs Euclid's division steps on a and b, building each coefficient as q times the previous one
''' plus the older one. For a = 20 and b = 3 the loop ends with x2 = 7 and y2 = 2; 3*7 - 20*2 = -19
''' is not positive, so the result is 20 - 7 = 13. An error returns 0, which GenKey rejects.
''' </summary>
Private Function Euler(ByVal a As Integer, ByVal b As Integer) As Integer
    On Error GoTo L_Error
    Dim q, x, y, x1, x2, y1, y2, n, Temp
    Dim A4, B4
    A4 = a
    B4 = b
    x2 = 0
    x1 = 1
    y2 = 2
    y1 = 0
    n = -1
    Do Until B4 = 0
        Temp = A4
        A4 = B4
        x = x2
        x2 = x1
        y = y2
        y2 = y1
        n = n + 1
        B4 = Temp Mod A4
        q = Temp \ A4
        x1 = q * x2 + x
        y1 = q * y2 + y
    Loop
    Euler = IIf(b * x2 - a * y2 > 0, x2, -x2 + a)
    Euler = CInt(Euler)
    Exit Function
L_Error:
    Euler = 0
End Function

''' <summary>
''' Square-and-multiply: while p is even, x is squared modulo m and p halved, then x is folded into
''' n and p lowered by one. Mult(2, 5, 13) gives n = 2, then x = 4 and 3, then n = 6, which is 32
''' mod 13. A p of 0 returns 1.
''' </summary>
Private Function Mult(ByVal x As Integer, ByVal p As Integer, ByVal m As Integer) As Integer
    On Error GoTo L_Error
    Dim n As Object = 1
    Do Until p <= 0
        ' p / 2 equals p \ 2 only for even p.
        Do Until p / 2 <> p \ 2
            x = (x * x) Mod m
            p = p / 2
        Loop
        n = (x * n) Mod m
        p = p - 1
    Loop
    Mult = n
    Exit Function
L_Error:
    n = 0
End Function


Private Function IsPrime(ByRef lngNumber As Integer) As Boolean
    Dim lngMax As Integer
    Dim lngIndex As Integer
    ' Conversion to Integer rounds the root, so 15 gives 4.
    lngMax = Math.Sqrt(lngNumber)
    If lngNumber < 2 Then
        IsPrime = False
    Else
        lngIndex = 2
        IsPrime = True
        ' Every even number is rejected here; after that, odd divisors from 3 up to the root are
        ' tried.
        If lngNumber Mod lngIndex = 0 Then
            IsPrime = False
        Else
            lngIndex = 3
            Do While lngIndex <= lngMax
                If lngNumber Mod lngIndex = 0 Then
                    IsPrime = False
                    Exit Do
                End If
                lngIndex = lngIndex + 2
            Loop
        End If
    End If
End Function


''' <summary>
''' Splits each 3-character group into four 6-bit indices with no "=" padding: "A" (65) gives 16, 16
''' and two -1 values, so the output is "QQ".
''' </summary>
Private Function Base64_Encode(ByRef DecryptedText As String) As String
    'Definieren benötigter Variablen
    Dim Byte1 As Integer
    Dim Byte2 As Integer
    Dim Byte3 As Integer

    Dim lngPos As Short
    Dim First As Short
    Dim Second As Short
    Dim Third As Short
    Dim Fourth As Short

    'Mit 3er-Paketen arbeiten
    For lngPos = 1 To Len(DecryptedText) Step 3
        'Holen der 3 Bytes
        Byte1 = Asc(Mid(DecryptedText, lngPos, 1))
        ' Past the end, Mid yields "", so appending Chr(0) makes Asc read 0.
        Byte2 = Asc(Mid(DecryptedText, lngPos + 1, 1) & Chr(0))
        Byte3 = Asc(Mid(DecryptedText, lngPos + 2, 1) & Chr(0))

        'Aufteilen der Daten auf die benötigten Bytes
        First = (Byte1 \ 4)
        Second = ((Byte1 And 3) * 16) + (Byte2 \ 16)

        ' A -1 makes mimeencode emit nothing for indices that would cover only missing bytes.
        If Len(DecryptedText) >= lngPos + 1 Then
            Third = ((Byte2 And 15) * 4) + (Byte3 \ 64)
        Else
            Third = -1
        End If

        If Len(DecryptedText) >= lngPos + 2 Then
            Fourth = (Byte3 And 63)
        Else
            Fourth = -1
        End If

        Base64_Encode = Base64_Encode & mimeencode(First) & mimeencode(Second) & mimeencode(Third) & mimeencode(Fourth)
    Next
End Function

''' <summary>
''' Rebuilds up to three bytes from each 4-character group, and And 255 drops bits shifted above 8.
''' A -1 index skips its byte, so "QQ" gives only "A".
''' </summary>
Private Function Base64_Decode(ByRef a As String) As String
    Dim lngPos As Short
    Dim First As Short
    Dim Second As Short
    Dim Third As Short
    Dim Fourth As Short

    For lngPos = 1 To Len(a) Step 4
        First = mimedecode(Mid(a, lngPos, 1))
        Second = mimedecode(Mid(a, lngPos + 1, 1))
        Third = mimedecode(Mid(a, lngPos + 2, 1))
        Fourth = mimedecode(Mid(a, lngPos + 3, 1))

        If Second >= 0 Then Base64_Decode = Base64_Decode & Chr(((First * 4 + Int(Second / 16)) And 255))
        If Third >= 0 Then Base64_Decode = Base64_Decode & Chr(((Second * 16 + Int(Third / 4)) And 255))
        If Fourth >= 0 Then Base64_Decode = Base64_Decode & Chr(((Third * 64 + Fourth) And 255))
    Next
End Function


Private Function mimeencode(ByRef w As Short) As String
    If w >= 0 Then
        mimeencode = Mid(Base64, w + 1, 1)
    Else
        mimeencode = ""
    End If
End Function
Private Function mimedecode(ByRef a As String) As Short
    If Len(a) = 0 Then
        mimedecode = -1
    Else
        ' A character outside the alphabet also yields -1.
        mimedecode = InStr(Base64, a) - 1
    End If
End Function

''' <summary>
''' Each character code becomes Mult(code, N, D) in decimal, and the numbers are joined with "+"
''' before Base64 encoding. Empty input returns "".
''' </summary>
Public Function Encode(ByVal Inp As String, ByVal N As Integer, ByVal D As Integer) As String
    Dim Temp, i
    Encode = ""

    If Inp = "" Then Exit Function

    Temp = Mult(Asc(Mid$(Inp, 1, 1)), N, D)

    For i = 2 To Len(Inp)
        Temp = Temp & "+" & Mult(Asc(Mid$(Inp, i, 1)), N, D)
    Next i

    Encode = Base64_Encode(Temp)
End Function

Public Function Decode(ByVal Inp As String, ByVal E As Integer, ByVal D As Integer) As String
    Dim i, Pos, Zeichen
    Decode = ""
    Inp = Base64_Decode(Inp)

    For i = 1 To Len(Inp)
        Pos = InStr(i, Inp, "+")

        ' Val reads only the leading digits of the slice, so the number stops at the "+".
        If Pos = 0 Then
            Zeichen = Val(Mid(Inp, i))
        Else
            Zeichen = Val(Mid(Inp, i, Pos))
        End If

        ' Mult with E and D undoes Encode only when they match the pair used there.
        Decode = Decode & Chr(Mult(Zeichen, E, D))

        ' Setting i to the last position ends the loop, while setting it to Pos lets Next step
        ' past the "+".
        If Pos = 0 Then
            i = Len(Inp)
        Else
            i = Pos
        End If
    Next i
End Function

End Module
