''' <summary>
''' Tests the address pattern on three inputs and a registry write read back, then removes the test
''' key.
''' </summary>
Public Class LicenseCheckerTests

   ''' <summary>
   ''' jan.example.nl lacks an @, and jan@ has no domain after it.
   ''' </summary>
   <Theory>
   <InlineData("jan@example.nl", True)>
   <InlineData("jan.example.nl", False)>
   <InlineData("jan@", False)>
   Public Sub CheckEmailAddressWantsNameAtDomain(ByVal address As String, ByVal expected As Boolean)
      Assert.Equal(expected, New EasyRoute.LicenseChecker().CheckEmailAddress(address))
   End Sub

   <Fact>
   Public Sub SaveMyEMailAddressToRegistryIsReadBack()
      Call New EasyRoute.LicenseChecker().SaveMyEMailAddressToRegistry("EasyRoute.Tests", "jan@example.nl")
      Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EasyRoute.Tests")
         Assert.Equal("jan@example.nl", key.GetValue("EMail"))
      End Using
      ' Deletes the key and its subtree so no test key is left behind.
      Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\EasyRoute.Tests")
   End Sub

End Class
