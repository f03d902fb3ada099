' Declares an empty class, and nothing here uses the SQL client import.
Imports System.Data.SqlClient
Public Class clsPendingBalances

End Class
