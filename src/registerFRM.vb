''' <summary>
''' Dialog that requests a license code for an e-mail address. The register button normalizes the
''' address and rejects it if empty. CheckRegister then checks its format, builds a query from the
''' software identifier and the escaped address, and reads a one-word server reply. On GOOD the
''' address is saved to the registry and the form closes with OK. On ALREADY or NOMAIL an error is
''' shown and the result is set to Abort.
''' </summary>
Public Class RegisterFrm


   Private Sub PaypalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaypalButton.Click
      Process.Start("https://www.paypal.com/nl/mrb/pal=8HCL5PYDYKR4J")
   End Sub

   Private Sub RegisterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click
      EmailBox.Text = EmailBox.Text.ToLower.Trim
      If EmailBox.Text = String.Empty Then
         MsgBox("Paypal emailadres is verplicht!", MsgBoxStyle.Exclamation, Me.Text)
         EmailBox.Focus()
      Else
         CheckRegister()
      End If
   End Sub

   Private Sub CheckRegister()
      ' The caller must put a WebClient in Tag before this runs.
      Dim webClient As Net.WebClient = Me.Tag
      Dim registerCore As LicenseChecker = New LicenseChecker
      Dim softwareIdentifierString, updateString As String
      If Not registerCore.CheckEmailAddress(EmailBox.Text) Then
         MsgBox("Verkeerd email formaat!", MsgBoxStyle.Exclamation, Me.Text)
         EmailBox.Focus()
      Else
         softwareIdentifierString = registerCore.ReadQuerySoftwareIdentifierString
         ' Escaping stops characters such as "+" or "&" in the address from breaking the query
         ' string.
         updateString = "http://www.norlefen.nl/norlefenupdatebibio/UniversalImport/DLT.php?CODE=" & softwareIdentifierString & "&TO=" & Uri.EscapeDataString(EmailBox.Text)
         Select Case webClient.DownloadString(updateString)
            Case "GOOD"
               registerCore.SaveMyEMailAddressToRegistry(softwareIdentifierString, EmailBox.Text)
               MsgBox("Er is een unieke gebruikslicentie code naar uw opgegeven paypal emailadres gestuurd." & vbNewLine & "Het heeft maximaal 24 uur geduurd tot u de unieke licentie code uit uw email kan kopieren om te gebruiken als wachtwoord." & vbNewLine & "Voor meer info: zie help index Wachtwoord opvragen..!", MsgBoxStyle.Information, Me.Text)
               Me.DialogResult = Windows.Forms.DialogResult.OK
               Me.Close()
            Case "ALREADY"
               MsgBox("Het emailadres dat u heeft gebruikt, is reeds gebruikt in combinatie met deze software." & vbNewLine & "Opnieuw een licentie code opvragen is momenteel niet toegestaan..!", MsgBoxStyle.Critical, Me.Text)
               EmailBox.Focus()
               Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case "NOMAIL"
               MsgBox("Het E-mail formaat dat u heeft gebruikt is onjuist..!", MsgBoxStyle.Critical, Me.Text)
               EmailBox.Focus()
               Me.DialogResult = Windows.Forms.DialogResult.Abort
         End Select
      End If
   End Sub

End Class
