' Declares an empty class, and nothing here uses any of the imported namespaces.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Web
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts


Public Class clsCDKey
End Class
