Imports System.Net.Mail
Imports System.Text.RegularExpressions

Public Class Emailer
    Private Shared pattern As String = "^[a-zA-Z0-9](?:[\w\.+-]*[a-zA-Z0-9])?@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
    Shared Function EmailAddressCheck(ByVal emailAddress As String) As Boolean

        Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            ' Failure shows a modal warning to the user before returning False.
            MsgBox("Vérifier l'adresse e-mail", MsgBoxStyle.Critical, "Attention")
            EmailAddressCheck = False
        End If

    End Function
End Class
