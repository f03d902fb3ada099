' Gives the form a method that takes a Long and changes no state.
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With no return type or Return statement, every call returns Nothing as Object.
    ''' </summary>
    Public Function changeprgValue(ByVal NEwValue As Long)
        Try
        Catch ex As Exception

        End Try

    End Function

End Class
