' A main menu form that opens a Kifusentaku window in one of three modes, and on load may offer to
' install a bundled helper program. Each button stores a mode number in the shared KifuCase before
' showing a new Kifusentaku. Load and the install routine both use ESTART_InsChech, which leaves
' its result in the shared Echeckreturn. A value of 1 means the system qualifies and none of the
' three registry markers was found.
Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic

Friend Class Igoclub
	Inherits System.Windows.Forms.Form
	Dim kifusent As Kifusentaku
       Private Sub Igoclub_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
           ' Reset first, because the check returns early on other Windows versions without
           ' touching the value, so a stale 1 would otherwise trigger the offer.
           Echeckreturn = 0
           ESTART_InsChech()
           If Echeckreturn = 1 Then
               ESTART_Install()
           End If

       End Sub

       Private Sub Taikyoku_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Taikyoku.Click

		' Mode numbers do not follow button order: this button stores 1, Zyouseki stores 2 and
		' Tsumego stores 3.
		KifuCase = 1
           kifusent = New Kifusentaku
           kifusent.Show()

	End Sub
	
	Private Sub Tsumego_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tsumego.Click

		KifuCase = 3
           kifusent = New Kifusentaku
           kifusent.Show()

	End Sub
	
	Private Sub Zyouseki_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Zyouseki.Click

		KifuCase = 2
           kifusent = New Kifusentaku
           kifusent.Show()

	End Sub
       Private Sub ESTART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESTART.Click

       End Sub
       Private Sub ESTART_Install()
           Dim Ret As Integer
           Dim strMessage As String
           Dim Param1 As String
           Dim Param2 As String
           Dim strSPath As String
           Dim strCom As String
           Dim Param3 As String
           Dim ParamX As String

           Param1 = "/pc=PARTNER_ID"
           Param2 = "/tag=PARTNER_ID__soft"
           Param3 = "/VERYSILENT" & " " & Param1 & " " & Param2

           strMessage = "E START アプリは、毎日のインターネット利用をカンタン、便利にしてくれる機能を提供する無料サービスです。" & vbCrLf
           strMessage = strMessage & "検索の切換や人気サイトへのリンク、お住まいの地域の天気予報情報など、目的の情報やウェブサイトに素早くアクセスすることが出来ます。" & vbCrLf
           strMessage = strMessage & "今回ご案内する E START アプリは、ブラウザで表示しているウェブサイトに関連した情報や機能を追加したり、検索サイトで検索した際に、ブラウザの下部に表示される検索アシストバー(同時検索タブ)により、一回の入力で、ジャンル別の比較が簡単にできるようになります。" & vbCrLf & vbCrLf & _
                    "E START アプリをインストールして、これらの機能を体験してください。" & vbCrLf & _
                    "インストールもアップデートも無料であり、ユーザー登録などの手続きも必要ありません。" & vbCrLf & _
                    "E START アプリを利用したサービスの詳細は、以下のリンクを参照してください。" & vbCrLf & _
                    "https://service.estart.jp/app/qa.html" & vbCrLf & _
                    "また、インストールする前には、必ず、以下の利用規約を参照してください。" & vbCrLf & _
                    "https://www.gmo-insight.jp/agreement" & vbCrLf

           ' The check is rerun so the decision rests on the current registry state rather than
           ' the value Load saw.
           ESTART_InsChech()
           Debug.Print(CStr(Echeckreturn))

           If Echeckreturn = 1 Then
               Ret = MsgBox(strMessage & vbCrLf & "ESTARTアプリをこのコンピュータにインストールします。よろしいですか", MsgBoxStyle.OkCancel)
               ' Cancel skips the install.
               If Ret = vbOK Then
                   strCom = "Open"
                   strSPath = "ESTARTsetup.exe"
                   ParamX = My.Application.Info.DirectoryPath()
                   ' The setup program is looked up in the application's own folder, which is
                   ' passed as the working directory, with the silent-install switches from Param3
                   ' and show command 0, which in the Win32 API hides the window.
                   Ret = ShellExecute(Me.Handle.ToInt32(), strCom, strSPath, Param3, ParamX, 0)
               End If
           Else
               ' Any result other than 1 is replaced by 40, so afterwards the value no longer
               ' shows which marker was found.
               Echeckreturn = 40
           End If
           Return
       End Sub
       Private Sub ESTART_InsChech()
           Dim osname As String
           Dim appid1 As String    'ESTART_EXTファイル
           Dim appid2 As String    'ESTART_APPファイル
           Dim appid3 As String    'ESTARTアプリ本体
           Dim regkey As Microsoft.Win32.RegistryKey

           osname = My.Computer.Info.OSFullName
           ' Takes the three characters just after "Windows": for "Microsoft Windows 10 Pro" the
           ' word starts at 11, so Mid starts at 18 and returns " 10", which Trim turns into "10".
           osname = Mid(osname, InStr(osname, "Windows") + 7, 3)
           osname = Trim(osname)
           Debug.Print(osname)

           ' Any other version text leaves Echeckreturn as it was.
           If osname = "10" Or osname = "11" Then
               Echeckreturn = 1
           Else
               Return
           End If

           appid1 = "{B83FC273-3522-4CC6-92EC-75CC86678DA4}"
           appid2 = "{2ACECADE-0BC7-4c6f-95CF-A221CC161B52}"
           appid3 = "E START App"

           'レジストリキー（CLSID）がある場合は、Echeck値を１０加算する

           regkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\" & appid1, False)
           ' The checks form a chain, so at most one amount is added: 1 becomes 11, 21 or 31
           ' depending on the first marker found, and stays 1 only when none exists.
           If Not regkey Is Nothing Then
               regkey.Close()
               Echeckreturn = Echeckreturn + 10
           Else
               regkey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID\" & appid2, False)
               If Not regkey Is Nothing Then
                   regkey.Close()
                   Echeckreturn = Echeckreturn + 20
               Else
                   'ESTARTアプリ本体がインストールされているときは、Echeck値を３０加算する
                   regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\" & "GMO INSIGHT\" & appid3, False)
                   If Not regkey Is Nothing Then
                       regkey.Close()
                       Echeckreturn = Echeckreturn + 30
                   Else
                       Debug.Print(CStr(Echeckreturn))
                   End If
               End If
           End If


       End Sub

   End Class
