''' <summary>
''' Declares the entry points of an external DIO DLL for setting port direction, writing, reading
''' back and checking a device selected by a Short Id, plus a routine that shows the Short status
''' those functions return as a message box. Read-style calls hand back their two bytes through
''' ByRef arguments, while the return value carries the status code.
''' </summary>
Module TUSBKDIO

    'Dir
    Declare Function TUSBK16DIO_Dir Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByVal Port As Byte, ByVal Direction As Byte) As Short
    'PortWrite
    Declare Function TUSBK16DIO_PortWrite Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByVal Port As Byte, ByVal data As Byte) As Short
    'Write
    Declare Function TUSBK16DIO_Write Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByVal Data1 As Byte, ByVal Data2 As Byte) As Short
    'Read
    Declare Function TUSBK16DIO_Read Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByRef Data1 As Byte, ByRef Data2 As Byte) As Short
    ''Dir Read
    Declare Function TUSBK16DIO_DirRead Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByRef Dir1 As Byte, ByRef Dir2 As Byte) As Short
    'Output Read
    Declare Function TUSBK16DIO_OutputRead Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short, ByRef Data1 As Byte, ByRef Data2 As Byte) As Short
    'Chk
    Declare Function TUSBK16DIO_Chk Lib "TUSBKDIO.DLL" ( _
    ByVal Id As Short) As Short

    Declare Sub TUSBK16DIO_Load Lib "TUSBKDIO.DLL" ()
    Declare Sub TUSBK16DIO_Unload Lib "TUSBKDIO.DLL" ()

    'Error Check
    Sub TUSBK02AD_ErrorDisp(ByVal ErrCode As Short)
        Dim ErrMsg As String
        ' Only codes 0, 2, 6, 8 and 9 get their own text; any other value, negatives included,
        ' falls to Case Else, so 5 shows the unknown-error message.
        Select Case ErrCode
            Case 0
                ' Code 0 means success, yet a message box still appears, so callers wanting
                ' silence on success must skip this call.
                ErrMsg = ("正常に終了しました")
            Case 2
                ErrMsg = ("ドライバが初期化されていません")
            Case 6
                ErrMsg = ("デバイスが見つかりませんでした")
            Case 8
                ErrMsg = ("パラメータエラー")
            Case 9
                ErrMsg = ("USB通信エラー")
            Case Else
                ErrMsg = ("不明なエラーです")
        End Select
        ' MsgBox blocks until the user closes it, so calling this inside a polling loop stops the
        ' loop at each call.
        MsgBox(ErrMsg)
    End Sub

End Module
