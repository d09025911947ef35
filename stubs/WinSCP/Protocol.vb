' Stand-in for the WinSCP .NET assembly (not served here): ObnoVo names only the enum WinSCP.Protocol,
' passing Sftp or Ftp to its own SFTP class to say which transfer protocol to use.
Namespace WinSCP

    Public Enum Protocol
        Sftp
        Ftp
    End Enum

End Namespace
