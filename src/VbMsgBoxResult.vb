''' <summary>
''' MsgBoxBC の戻り値と比べる定数。値は MsgBoxResult と同じ。
''' </summary>
Public Enum VbMsgBoxResult
    Ok = 1
    Cancel = 2
    No = 7
End Enum
