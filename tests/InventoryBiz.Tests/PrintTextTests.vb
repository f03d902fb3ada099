' Text laid out for direct printing (mdlMain.Aligntext): fitted to a width, aligned left, right or
' centre, a line at a time for multi-line text, with the printer's double-width code.
Public Class PrintTextTests

    <Fact>
    Public Sub TextIsPaddedOrCutToTheWidthInItsAlignment()
        Assert.Equal("abc   ", Aligntext("abc", 6, 0))
        Assert.Equal("   abc", Aligntext("abc", 6, 1))
        Assert.Equal("  abc  ", Aligntext("abc", 7, 2))
        Assert.Equal("abcde", Aligntext("abcdefgh", 5, 1))
        Assert.Equal(Chr(27) & Chr(14) & "ab ", Aligntext("ab", 6, 0, True))
    End Sub

    <Fact>
    Public Sub EachLineOfMultiLineTextIsAlignedOnItsOwn()
        Assert.Equal("  ab" & vbCrLf & "cdef", Aligntext("ab" & vbCr & "cdefgh", 4, 1))
    End Sub

End Class
