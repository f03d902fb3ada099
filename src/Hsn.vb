''' <summary>
''' A section of the GSTR-1 return JSON (Rootobject.Hsn, Generate_Json.vb); no code fills it yet.
''' </summary>
Public Class Hsn
End Class
