''' <summary>
''' Checks an address's shape by pattern, reads the product name, and stores an address in the
''' current user's registry.
''' </summary>
Public Class LicenseChecker

   Public Function CheckEmailAddress(ByVal address As String) As Boolean
      Return Text.RegularExpressions.Regex.IsMatch(address, "^[^@\s]+@[^@\s]+\.[^@\s.]+$")
   End Function

   Public ReadOnly Property ReadQuerySoftwareIdentifierString() As String
      Get
         Return New ApplicationServices.AssemblyInfo(GetType(LicenseChecker).Assembly).ProductName
      End Get
   End Property

   Public Sub SaveMyEMailAddressToRegistry(ByVal softwareIdentifier As String, ByVal address As String)
      Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\" & softwareIdentifier)
         key.SetValue("EMail", address)
      End Using
   End Sub

End Class
