' WMI の代用 (stand-in): Windows 以外では System.Management が使えないので、
' EBigCalculator_Load の読む Win32_LogicalDisk の DriveType と VolumeSerialNumber を、
' このマシンのルート (/) と /etc/machine-id から答える。
Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly m_Path As String

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Public ReadOnly Property Properties(ByVal name As String) As PropertyData
            Get
                ' Any path not starting with Win32_LogicalDisk throws here, and the drive letter
                ' inside the path is ignored, so every disk gives the answers for /; the real
                ' ManagementObject binds to whatever WMI object the path names.
                If Not m_Path.StartsWith("Win32_LogicalDisk") Then Throw New Global.System.NotSupportedException("未対応のパス: " & m_Path)
                If name = "DriveType" Then
                    ' System.IO.DriveType の番号は Win32 の DriveType と同じ (3 = 固定ディスク)
                    Return New PropertyData(CUInt(New Global.System.IO.DriveInfo("/").DriveType))
                ElseIf name = "VolumeSerialNumber" Then
                    Dim id As String = "/etc/machine-id"
                    If Not Global.System.IO.File.Exists(id) Then id = "/var/lib/dbus/machine-id"
                    Return New PropertyData(Global.System.IO.File.ReadAllText(id).Trim().Substring(0, 8).ToUpperInvariant())
                End If
                ' An unknown property name throws NotSupportedException here, where the real class
                ' reports a ManagementException.
                Throw New Global.System.NotSupportedException("未対応のプロパティ: " & name)
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Value As Object

        Public Sub New(ByVal v As Object)
            Value = v
        End Sub
    End Class
End Namespace
