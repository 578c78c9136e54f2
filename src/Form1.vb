' Polls device ids 0 to 15 every half second and shows a KDIOForm panel for each id whose check
' call returns 0. DevStatus flags which ids have a panel open, and the timer clears a flag once
' its panel is no longer visible, so that id is checked again on the next tick.
Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加してください。

    End Sub

    ''' <summary>
    ''' Bound 15 gives 16 slots, one per id, and IdDevForm uses the same index.
    ''' </summary>
    Dim DevStatus(15) As Boolean
    Dim IdDevForm(15) As KDIOForm

    Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Id As Integer

        ' The library is loaded before the timer starts, and Form1_Closed unloads it only after
        ' stopping the timer.
        TUSBKDIO.TUSBK16DIO_Load()
        For Id = 0 To 15
            DevStatus(Id) = False
            IdDevForm(Id) = New KDIOForm
        Next
        Timer1.Interval = 500   '0.5秒タイマに設定
        Timer1.Enabled = True   'デバイスチェックタイマON
    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Timer1.Enabled = False  'タイマ停止
        'フォームの参照をすべて解放
        Dim Id As Integer
        For Id = 0 To 15
            IdDevForm(Id) = Nothing
        Next
        TUSBKDIO.TUSBK16DIO_Unload()
    End Sub

    'デバイスのオープン
    Private Sub OpenPanel(ByVal Id As Short)
        ' Closing a panel's window disposes it, so a new one takes its place.
        If IdDevForm(Id).IsDisposed Then
            IdDevForm(Id) = New KDIOForm
        End If
        IdDevForm(Id).Show()                 'フォームの表示
        IdDevForm(Id).SetId(Id)              'デバイスを開く
        DevStatus(Id) = True                 'デバイスのステータス更新
    End Sub

    'デバイスの接続のチェック(タイマ毎動作)
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Id As Short

        For Id = 0 To 15
            If DevStatus(Id) = False Then
                '閉じている場合
                If TUSBKDIO.TUSBK16DIO_Chk(Id) = 0 Then
                    'デバイスオープン
                    OpenPanel(Id)
                End If
            Else
                ' Visible is False for both a hidden and a closed panel, so the flag is cleared
                ' either way.
                If IdDevForm(Id).Visible = False Then
                    'フォーム閉じられた場合にステータスクリア
                    DevStatus(Id) = False
                End If
            End If
        Next
    End Sub

    'プログラム終了
    Private Sub EndBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EndBtn.Click
        Me.Close()
    End Sub
End Class
