Namespace Cylaza.Sysatro.CAS.Core
    Public Class SettingsBLL
        ''' <summary>The hospital's settings row.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            ' LIMIT 1 reads a single settings row. If hospital_settings is empty, Rows(0) on the
            ' next line throws rather than returning Nothing.
            Dim dt As DataTable = Db.Query("SELECT webimagepath, ftpimagepath, ftpusername, ftppassword FROM hospital_settings LIMIT 1")
            Dim row As DataRow = dt.Rows(0)
            ' The column names are upper-case, but DataTable lookup falls back to a
            ' case-insensitive match, so the lower-case names that PostgreSQL returns still
            ' resolve.
            Return New HospitalSettingsDto With {
                .WebImagePath = row("WEBIMAGEPATH").ToString(),
                .FtpImagePath = row("FTPIMAGEPATH").ToString(),
                .FtpUserName = row("FTPUSERNAME").ToString(),
                .FtpPassword = row("FTPPASSWORD").ToString()}
        End Function
    End Class
End Namespace
