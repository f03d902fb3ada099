''' <summary>
''' A section of the GSTR-1 return JSON (Rootobject.B2b, Generate_Json.vb); no code fills it yet.
''' </summary>
Public Class B2b
End Class
