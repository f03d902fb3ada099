' Looks up a maximum ID in the database of the company picked in cboDestinationCompany through the
' GetMaxID stored procedure, and normalizes a hold status kept in MSTRhold.
Imports BarcodeFree
Imports System.Data.SqlClient
Imports DCSCustomControls

Partial Public Class frmTransactionTransformation
    Inherits System.Windows.Forms.Form

#Region "Connect to other company"
    Public Function GetMaxIDDest(ByVal tableName As String, ByVal Field As String, Optional ByVal Condition As String = "") As Long
        Try
            ' The database name comes from the data string of the destination item that is
            ' currently selected.
            Dim connStringDest As String = "Data Source=" & DCSApp.SqlServerName & ";Initial Catalog=" & cboDestinationCompany.ItemDataString(cboDestinationCompany.SelectedIndex) & ";MultipleActiveResultSets=True;User ID=sa;Password=YOUR_PASSWORD"
            Dim result As Long = 0

            Using connectionDest As New SqlConnection(connStringDest)
                connectionDest.Open()

                Dim myCommand As SqlCommand = New SqlCommand("GetMaxID", connectionDest)
                myCommand.CommandType = CommandType.StoredProcedure
                myCommand.Parameters.AddWithValue("@TableName", tableName)
                myCommand.Parameters.AddWithValue("@Field", Field)
                myCommand.Parameters.AddWithValue("@condition", Condition)

                Dim thereturn As SqlDataReader = myCommand.ExecuteReader()
                ' If several rows come back, the first column of the last row is kept; with no
                ' rows the result stays 0.
                While thereturn.Read
                    ' A DBNull value fails this cast and ends in the Catch, which returns 0.
                    result = CType(thereturn.Item(0), Long)
                End While
                thereturn.Close()

                connectionDest.Close()

                GetMaxIDDest = result
            End Using

        Catch ex As Exception
            ' Any failure is shown to the user and returns 0, which callers cannot tell apart from
            ' a real result of 0.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            GetMaxIDDest = 0
        End Try
    End Function
#End Region

    Private Property Hold() As String
        Get
            Return MSTRhold
        End Get
        Set(ByVal value As String)
            MSTRhold = value
            ' Matching ignores case, so "ON HOLD" is stored as "Hold".
            If InStr(MSTRhold, "Hold", CompareMethod.Text) > 0 Then
                MSTRhold = "Hold"
            ElseIf InStr(MSTRhold, "Cancel", CompareMethod.Text) > 0 Then
                ' A value that contains Cancel is also stored as "Hold", so the getter only ever
                ' returns "Hold" or an empty string.
                MSTRhold = "Hold"
            Else
                MSTRhold = ""
            End If
        End Set
    End Property

End Class
