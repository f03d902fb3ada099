' Holds a validation outcome as an error message and a control to focus.
Imports System.Windows.Forms

Public Class clsValidateResult
    Public Property ErrorMessage As String = Nothing
    Dim _FocusToControl As Control = Nothing
    Public Property FocusToControl As Control
        Get
            Return _FocusToControl
        End Get

        Set(ByVal Value As Control)
            ' Assigning Nothing is ignored, so a focus target, once set, cannot be cleared.
            If Value IsNot Nothing Then
                _FocusToControl = Value
            End If
        End Set
    End Property
End Class
