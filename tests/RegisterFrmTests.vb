<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the protected OnCreateMainForm, so tests get the form startup builds, WebClient Tag
''' included, without running the application.
''' </summary>
Friend Class StartedApplication
   Inherits EasyRoute.My.MyApplication

   Friend Function CreateRegisterFrm() As EasyRoute.RegisterFrm
      OnCreateMainForm()
      Return MainForm
   End Function
End Class

Public Class RegisterFrmTests

   ''' <summary>
   ''' xUnit makes a new instance for each test, so each test starts with an empty list, which the
   ''' listener thread fills.
   ''' </summary>
   Private ReadOnly requests As New List(Of String)

   ' Points the form's WebClient at a listener of its own that keeps each request line and refuses as the licence server does.
   Private Sub ProxyToRefusingServer(ByVal form As EasyRoute.RegisterFrm)
      ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint below.
      Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
      listener.Start()
      Threading.Tasks.Task.Run(Sub()
                                  Do
                                     Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), reader As New IO.StreamReader(client.GetStream())
                                        requests.Add(reader.ReadLine())
                                        ' Skips headers up to the blank line; a Nothing at stream
                                        ' end also equals String.Empty in Visual Basic, which ends
                                        ' the loop too.
                                        Do While reader.ReadLine() <> String.Empty
                                        Loop
                                        Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & "ALREADY")
                                        client.GetStream().Write(answer, 0, answer.Length)
                                     End Using
                                  Loop
                               End Sub)
      ' Sent through a proxy, the request line holds the full URL with its query, which the tests
      ' inspect.
      CType(form.Tag, Net.WebClient).Proxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
   End Sub

   ' Shows the form as the start makes it, types the address and clicks Registreer; a timer closes the message box.
   Private Function Register(ByVal address As String) As EasyRoute.RegisterFrm
      Dim form As EasyRoute.RegisterFrm = New StartedApplication().CreateRegisterFrm()
      ProxyToRefusingServer(form)
      form.Show()
      form.EmailBox.Text = address
      Using closer As New Timer With {.Interval = 200}
         AddHandler closer.Tick, Sub()
                                    ' ToArray copies the forms first, since closing them changes
                                    ' OpenForms during the loop.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(open) open IsNot form).ToArray()
                                       box.Close()
                                    Next
                                 End Sub
         closer.Start()
         ' PerformClick runs the handler synchronously, and a Forms timer still ticks on this
         ' thread while the handler pumps messages.
         form.RegisterButton.PerformClick()
      End Using
      Return form
   End Function

   <Fact>
   Public Sub StartCreatesRegisterFrmWithItsImagesAndIcon()
      Using form As EasyRoute.RegisterFrm = New StartedApplication().CreateRegisterFrm()
         Assert.NotNull(form.PaypalButton.Image)
         Assert.NotNull(form.RegisterButton.Image)
         Using plain As New Form
            Assert.NotSame(plain.Icon, form.Icon)
         End Using
      End Using
   End Sub

   <Fact>
   Public Sub RegisterAsksLicenceServerAndTakesItsRefusal()
      Using form As EasyRoute.RegisterFrm = Register(" Jan@Example.NL ")
         Assert.Equal(DialogResult.Abort, form.DialogResult)
      End Using
      ' Single demands exactly one request; the expected text has the address trimmed, lower-cased
      ' and its @ encoded, and the trailing space ends the query.
      Assert.Contains("?CODE=EasyRoute&TO=jan%40example.nl ", Assert.Single(requests))
   End Sub

   <Fact>
   Public Sub EmptyAddressSendsNoRequest()
      Using form As EasyRoute.RegisterFrm = Register("   ")
         ' Blank input leaves the result unset and sends nothing.
         Assert.Equal(DialogResult.None, form.DialogResult)
      End Using
      Assert.Empty(requests)
   End Sub

End Class
