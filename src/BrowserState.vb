''' <summary>
''' Holds one shared browser form reference and an is-open flag.
''' </summary>
Module BrowserState
  Public BrowserForm As EasyRoute.BrowserFrm
  Public IsBrowserOpen As Boolean
End Module
