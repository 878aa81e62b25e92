Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>Where the site serves its pictures from and the FTP server that receives them.</summary>
    Public Class HospitalSettingsDto
        Public Property WebImagePath As String
        Public Property FtpImagePath As String
        Public Property FtpUserName As String
        Public Property FtpPassword As String
    End Class
End Namespace
