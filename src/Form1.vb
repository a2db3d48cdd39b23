' Drives a GPIB measuring instrument from one form. The user first initialises the bus and device,
' then may run a self test or start a measurement run, and finally stops and optionally saves a
' CSV file. Starting a run writes the chosen function and gate time, and reads each back for
' display. It then starts Timer1, whose ticks query one reading each and append it to RxData while
' SampCount grows. The shared fields GpAdrsBuf, TxBuf, RxBuf and GpStatus carry the device
' address, the last command, the last reply and the last status between handlers, and buttons are
' enabled in sequence so measuring cannot begin before initialisation succeeds.
Option Strict Off
Option Explicit On

Imports AxPCIGPIBAXLib
Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Device address as text, passed to every write and read; Form1_Load sets it and
    ''' GpibClear_Click re-reads it from the address box.
    ''' </summary>
    Public GpAdrsBuf As String
	Public MyGpibAdrs As Short
	''' <summary>
	''' Last return value from the GPIB control; every check treats any non-zero value as an error
	''' and shows it in Com.
	''' </summary>
	Public GpStatus As Short
    Public szBuf As String
    Public TxBuf As String
    ''' <summary>
    ''' Refilled with 256 NUL characters before each read so that Len(RxBuf) hands the read call a
    ''' 256-character limit.
    ''' </summary>
    Public RxBuf As String
    ''' <summary>
    ''' Counts stored readings and is the next free index into RxData; Timer1_Tick stops the run
    ''' once it reaches 1000.
    ''' </summary>
    Public SampCount As Short
    Public RcvData As Double

	''' <summary>
	''' Writes a header line and then one line per stored sample; cancelling the dialog leaves
	''' without creating a file.
	''' </summary>
	Private Sub MyFileSave()
		Dim FileName As String
		Dim i As Integer
		Dim buf As String
		buf = New String(Chr(0), 256)

        '
        ' コモン・ダイアログの設定⇒保存ダイアログ
        '
        CommonDialog1Save.FileName = "SC-7206.csv"                      ' デフォルト・ファイル名
        CommonDialog1Save.DefaultExt = "csv"                            ' デフォルト拡張子
        CommonDialog1Save.Title = "データ保存"                          ' 保存ダイアログのタイトル
        CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath                      ' 保存ダイアログの初期ディレクトリ
        CommonDialog1Save.OverwritePrompt = True                        ' 存在するｼｽﾃﾑ名を入力したらアラーム
        CommonDialog1Save.Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"											' ファイル種別

        ' 保存ダイアログを表示
        If CommonDialog1Save.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' 保存ダイアログで選択したファイル名を抽出
        FileName = CommonDialog1Save.FileName

        'ファイルオープン
        FileOpen(1, FileName, OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)

		buf = 	"取込み回数,測定データ"
		PrintLine(1, Trim(buf))
		' Rows are numbered from 1, so RxData(0) becomes "1,<value>"; when SampCount is 0 only the
		' header is written.
		For i = 0 To SampCount - 1
            buf = CStr(i + 1) & "," & CStr(RxData(i))
			PrintLine(1, buf)
		Next i
        FileClose(1)
	End Sub

	''' <summary>
	''' Runs the bus and device setup in a fixed order: init, clear, remote enable, timeout, device
	''' clear, short wait, local lockout. The first failing step shows its code and returns with
	''' SelfTest and MeasureStart still disabled, so the button can be pressed again.
	''' </summary>
	Private Sub GpibClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GpibClear.Click
		Com.Refresh()
		Com.Text = ""

        ' The device address is taken from the text box here, but MyGpibAdrs keeps the value set
        ' in Form1_Load.
        GpAdrsBuf = SC7206GpAddress.Text

        'GPIB装置初期化
        GpStatus = CShort(PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0))
		If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpinit()ｴﾗｰ : " & CStr(GpStatus)
			Exit Sub
		End If

		PCIGPIBAX.gpcli()
		PCIGPIBAX.gpren()

		'通信タイムアウト時間指定
		GpStatus = CShort(PCIGPIBAX.gptmout(15))
		If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gptmout()ｴﾗｰ : " & CStr(GpStatus)
			Exit Sub
		End If

		'GPIB装置リセット
		GpStatus = CShort(PCIGPIBAX.gpclr(GpAdrsBuf))
		If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpclr()ｴﾗｰ : " & CStr(GpStatus)
			Exit Sub
		End If

        PCIGPIBAX.gpwait(1)
        GpStatus = CShort(PCIGPIBAX.gpllo())
		If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpllo()ｴﾗｰ : " & CStr(GpStatus)
			Exit Sub
		End If

        ' Reached only after every step returned 0; disabling GpibClear prevents a second
        ' initialisation.
        SelfTest.Enabled = True
        MeasureStart.Enabled = True
        GpibClear.Enabled = False
		Com.Text = "GPIB初期化正常終了"
	End Sub

    ''' <summary>
    ''' Sends the self-test query and reads the reply; any first character other than "0" is
    ''' reported as abnormal.
    ''' </summary>
    Private Sub SelfTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelfTest.Click

		'バッファ初期化
        TxBuf = New String(Chr(0), 256)
        RxBuf = New String(Chr(0), 256)

		TxBuf = "*TST?"

		'GPIBデバイスに送るコマンドがセットされたストリングバッファ送信
        GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
        If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        GpStatus = CShort(PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)))
        If GpStatus <> 0 Then   'ｴﾗｰ処理
            Com.Text = "gpred()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        'Self test result  0 = Normal
        '                  1 = Error
        If Microsoft.VisualBasic.Left(RxBuf, 1) = "0" Then
            MsgBox("SELF TEST結果 = 【 正常 】です。")
        Else
            MsgBox("SELF TEST結果 = 【 異常 】です。", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Clears the sample count, then sets function and gate time, reading each back before Timer1
    ''' is started. Any write or read error stops here with the buttons unchanged, so no sampling
    ''' begins.
    ''' </summary>
    Private Sub MeasureStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MeasureStart.Click

        Com.Refresh()
        Com.Text = ""

        '取込み回数カウンタクリア
        SampCount = 0

        'バッファ初期化
        TxBuf = New String(Chr(0), 256)
        RxBuf = New String(Chr(0), 256)

        ' Select Case True runs the first branch whose Checked is True. The buttons in one group
        ' are exclusive and Form1_Load checks a default, so exactly one command is chosen.
        '測定要素設定コマンド出力
        Select Case True
            Case FINA.Checked
                TxBuf = ":FUNC FINA"
            Case PER.Checked
                TxBuf = ":FUNC PER"
            Case DUTY.Checked
                TxBuf = ":FUNC DUTY"
            Case PWID.Checked
                TxBuf = ":FUNC PWID"
            Case TOT.Checked
                TxBuf = ":FUNC TOT"
            Case FINC.Checked
                TxBuf = ":FUNC FINC"
        End Select

        'GPIBデバイスに送るコマンドがセットされたストリングバッファ送信
        GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
        If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        '測定要素設定コマンド出力return確認
        TxBuf = New String(Chr(0), 256)
        TxBuf = ":FUNC?"
        GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
        If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        GpStatus = CShort(PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)))
        If GpStatus <> 0 Then   'ｴﾗｰ処理
            Com.Text = "gpred()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        Else
            ' Shows the raw reply, including any padding the read leaves in RxBuf.
            Element.Text = RxBuf
        End If


        '測定時間設定コマンド出力
        TxBuf = New String(Chr(0), 256)

        Select Case True
            Case GATE01s.Checked
                TxBuf = ":GATE:TIME 0.1"
            Case GATE1s.Checked
                TxBuf = ":GATE:TIME 1"
            Case GATE10s.Checked
                TxBuf = ":GATE:TIME 10"
        End Select

        'GPIBデバイスに送るコマンドがセットされたストリングバッファ送信
        GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
        If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        '測定時間設定コマンド出力確認
        TxBuf = New String(Chr(0), 256)
        RxBuf = New String(Chr(0), 256)
        TxBuf = ":GATE:TIME?"
        GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
        If GpStatus <> 0 Then    'ｴﾗｰ処理
            Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        GpStatus = CShort(PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)))
        If GpStatus <> 0 Then   'ｴﾗｰ処理
            Com.Text = "gpred()ｴﾗｰ : " & CStr(GpStatus)
            Exit Sub
        End If

        ' Only the first five characters are compared; a reply starting "+1E-1" shows " 0.1s". Any
        ' reply matching none of the four prefixes falls through to " 10s".
        RxBuf = Mid(RxBuf, 1, 5)
        If RxBuf = "+1E-3" Then
            Gate.Text = " 1ms"
        ElseIf RxBuf = "+1E-2" Then
            Gate.Text = " 10ms"
        ElseIf RxBuf = "+1E-1" Then
            Gate.Text = " 0.1s"
        ElseIf RxBuf = "+1E+0" Then
            Gate.Text = " 1s"
        Else
            Gate.Text = " 10s"
        End If

        'ボタン表示設定切替え
        MeasureStart.Enabled = False
        MeasureStop.Enabled = True
        ' At 100 ms per tick, 1000 samples take at least about 100 seconds, longer when each read
        ' waits on the device.
        Timer1.Interval = 100
        Timer1.Start()     'タイマースタート

    End Sub

	''' <summary>
	''' Stops sampling and restores the buttons before offering to save, so the stored data is not
	''' changing while the file is written.
	''' </summary>
	Private Sub MeasureStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MeasureStop.Click
        Dim Answer As Short

		'タイマーストップ
		Timer1.Enabled = False
		'ボタン表示設定切替え
		MeasureStart.Enabled = True
		MeasureStop.Enabled = False

		'データ保存するか選択
		' The save prompt appears only when CsvOn is checked.
		Select Case True
            Case CsvOn.Checked
                Answer = CShort(MsgBox("データ測定を終了しました。" & vbCrLf & "測定データをCSV形式で保存しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question))
                If Answer = MsgBoxResult.Yes Then
                    MyFileSave()
                Else
                    'リターン又は最初にもどる(ここには何もない)
                End If
		End Select
	End Sub

	Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel.Click
		Timer1.Enabled = False

		' Returns the device to local control before the form closes; the status is not checked.
		GpStatus = CShort(PCIGPIBAX.gplcl(""))

		Me.Close()
	End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' SC-7206 GPIB ｱﾄﾞﾚｽ = 7
        GpAdrsBuf = "7" 'SC-7206 GPIB ｱﾄﾞﾚｽ
        SC7206GpAddress.Text = GpAdrsBuf
        ' PCI-GPIB　GPIBアドレス = 1
        MyGpibAdrs = 1  'PCI-GPIB ｱﾄﾞﾚｽ
        MyGpAddress.Text = CStr(MyGpibAdrs)
        SelfTest.Enabled = False
        MeasureStart.Enabled = False
        MeasureStop.Enabled = False
        Element.Text = ""
        Gate.Text = ""
        Measure.Text = ""
        Com.Text = ""
        '初期設定
        FINA.Checked = True     'FINA
        GATE01s.Checked = True  'Gate 0.1s
        CsvOn.Checked = True    'CSV 保存する
    End Sub

    ''' <summary>
    ''' Each tick sends one measurement query and reads one reply. A failed write or read disables
    ''' the timer and shows the error, leaving the Stop button enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        If SampCount < 1000 Then
            'バッファ初期化
            TxBuf = New String(Chr(0), 256)
            RxBuf = New String(Chr(0), 256)

            TxBuf = "MEAS? XNOW"

            'GPIBデバイスに送るコマンドがセットされたストリングバッファ送信
            GpStatus = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf))
            If GpStatus <> 0 Then    'ｴﾗｰ処理
                Timer1.Enabled = False
                Com.Text = "gpwrt()ｴﾗｰ : " & CStr(GpStatus)
                Exit Sub
            End If

            GpStatus = CShort(PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)))
            If GpStatus <> 0 Then   'ｴﾗｰ処理
                Timer1.Enabled = False
                Com.Text = "gpred()ｴﾗｰ : " & CStr(GpStatus)
                Exit Sub
            Else
                Measure.Text = RxBuf
            End If

            ' Readings are stored only when CsvOn is checked. Otherwise SampCount stays 0, the
            ' 1000 limit is never reached and polling runs until Stop is pressed.
            Select Case True
                Case CsvOn.Checked
                    'データを1000個まで取り込む
                    RcvData = Val(RxBuf)
                    RxData(SampCount) = RcvData
                    SampCount = SampCount + 1
                    Com.Text = "データ取込み回数：" & CStr(SampCount)
            End Select
        Else
            Timer1.Enabled = False
            MsgBox("データ計測MAXです。")
            ' Calling the Stop handler directly ends a full run the same way as the button:
            ' buttons reset and the save prompt shown.
            MeasureStop_Click(MeasureStop, New System.EventArgs())
        End If
    End Sub

End Class
