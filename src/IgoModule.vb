' Shared state and helpers for the rest of the program. Public fields hold the socket, record
' text, IDs, move counters and stone coordinates for any code to read and write. ShellExecute and
' PlaySound pass their arguments to WindowsApi and return its result unchanged. DateToInt turns a
' slash-separated date into a rough day count, and keyCall appends an accepted licence code to a
' file.
Imports System.Net.Sockets

Module IgoModule
    Public sock As Socket = Nothing
    ' shell32.dll and winmm.dll are not to be had under Mono: both calls go to the stand-ins in stubs/.
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Return WindowsApi.ShellExecute(hwnd, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
    End Function
    Function PlaySound _
    (ByVal lpszName As String, _
    ByVal hModule As Integer, _
    ByVal dwFlags As Integer) _
    As Integer
        Return WindowsApi.PlaySound(lpszName, hModule, dwFlags)
    End Function
    'サウンドドライバに渡すパラメータの定義
    Const SND_SYNC As Short = &H0
    Const SND_ASYNC As Short = &H1
    Const SND_FILENAME As Integer = &H20000
    Const SND_LOOP As Short = &H8
    Public Hunamef As String
    Public FigtAf As String, FigtBf As String, KifuRec As String
    Public FileName As String
    Public KifuNo(99) As String
    Public KifuCase As Short
    Public URL, svrName, myID, hisID As String
    Public MoveStep, Smax, MoveCount As Short
    Public MyStart, HisStart As Boolean
    Public IsWaiting, Kuro As Boolean
    Public KifuComment As String
    Public Echeckreturn As Integer

    Public G_HANDY, G_HandyOp, G_STATUS As Short
    ''' <summary>
    ''' Both arrays are Short, indexed 0 to 500, so each holds 501 entries.
    ''' </summary>
    Public StoneX(500), StoneY(500) As Short
    Public Ists(361) As Byte

    Public Function DateToInt(ByRef sdate As Object) As Integer
        Dim t As String
        Dim Slen As Short
        Dim YY, MM, DD As String
        t = sdate
        Slen = InStr(t, "/")
        ' If there is no slash, Slen is 0 and Left gets -1, which throws; Right keeps two digits,
        ' so "2024" becomes "24".
        YY = Right(Left(t, Slen - 1), 2)
        t = Mid(t, Slen + 1)
        Slen = InStr(t, "/")
        MM = Right(Left(t, Slen - 1), 2)
        t = Mid(t, Slen + 1)
        ' Only two characters are kept, so "10 12:00" yields "10"; non-numeric parts make CShort
        ' throw.
        DD = Left(t, 2)
        ' Day count treats every year as 365 days and every month as 30, so "24/05/10" gives
        ' 24*365 + 5*30 + 10 = 8920, and "99/12/31" gives 36526.
        DateToInt = CShort(YY) * 365 + CShort(MM) * 30 + CShort(DD)  '単純変換
    End Function
    Public Sub keyCall()
        Dim nFileNum As Object, ss As String
        ss = InputBox("ライセンス・コードを入力してください", "License", "")
        If ss = "migo063" Then
            'ファイルに書き出し(キー)
            nFileNum = FreeFile()
            ' Append creates LKey in the current directory if it is missing, and each accepted
            ' entry adds another line.
            FileOpen(nFileNum, "LKey", OpenMode.Append)
            PrintLine(nFileNum, ss)
            FileClose(nFileNum)
        Else
            MsgBox("コード誤りです。再チェックして下さい")
        End If
    End Sub
End Module
