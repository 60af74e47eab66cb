Namespace My

   Partial Friend Class MyApplication

      Protected Overrides Sub OnCreateMainForm()
         ' The Tag carries a WebClient, which the tests reach to set its proxy.
         Me.MainForm = New RegisterFrm With {.Tag = New Net.WebClient}
      End Sub

   End Class
End Namespace
