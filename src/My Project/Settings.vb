Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono は代入されなかった設定を空で書くので、保存の直前に今の値を代入し直す。
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Self-assignment marks each setting as assigned, so its current value rather than an
            ' empty one is written.
            Me.Drive = Me.Drive
            Me.Type = Me.Type
        End Sub
    End Class
End Namespace
