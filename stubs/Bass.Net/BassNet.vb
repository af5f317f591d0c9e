' Stand-in for the Bass.Net library, which no package registry serves: only the licence
' registration that the MP3 add-in calls. It accepts no key and never registers anyone.

Public NotInheritable Class BassNet
    Private Sub New()
    End Sub

    ''' <summary>Takes the registrant's e-mail and key and registers nobody.</summary>
    Public Shared Sub Registration(ByVal eMail As String, ByVal registrationKey As String)
    End Sub
End Class
