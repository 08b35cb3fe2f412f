Friend NotInheritable Class FrmMain

    ' Handed on by FrmConfig (its OK and lesekonfigdatei).
    Public DestinationPath As String
    Public pvastrumentopfad As String
    Public projectxpfad As String
    Public benutzerdanwendungpfad As String
    Public benutzerdanwendungarg As String
    Public dvbvieweraktiv As Boolean
    Public dvbviewerdateiendung As Byte
    Public aktiondanachaktiv As Boolean
    Public aktiondanach As Byte
    Public anwendungsauswahl As Byte

    ''' <summary>
    ''' True keeps lesekonfigdatei from showing its message when konfigdatei.cfg can't be read.
    ''' </summary>
    Public konfigdateifehlermeldung As Boolean

    ''' <summary>
    ''' The template is looked up by a relative name, like konfigdatei.cfg, in the working directory.
    ''' </summary>
    Public Function IsPvaStrumentoTemplateExisting() As Boolean
        Return System.IO.File.Exists("pvastrumento.tpl")
    End Function

    Private Sub BtnConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConfig.Click
        FrmConfig.ShowDialog()
    End Sub

End Class
