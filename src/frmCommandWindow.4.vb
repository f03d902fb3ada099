' Two form routines: one reapplies the saved contrast font color and font settings to the form's
' controls, and one fills tblCountry with one row per distinct English region name drawn from the
' specific cultures, numbering IDs from 1.
Imports BarcodeLib.Barcode
Imports InventoryBiz.clsEncryption
Imports DCSSqlgenLib.Sqlgenerater
Imports System.Globalization
Imports DCSSqlgenLib
Imports DCSCustomControls

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Only direct children of the form are visited, so controls nested inside containers keep
        ' their old styling.
        For Each c As Control In Controls
            c.ForeColor = My.Settings.MyContrastFontColor
            c.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            If TypeOf c Is TextBoxDCS Then
                Dim t As TextBoxDCS = c
                ' TextBoxDCS gets MyFont as well as Font.
                t.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
            End If
        Next

    End Sub

    Private Sub ListCountries()
        Dim intID As Integer = 1
        Dim sqlC As New sqlControl
        sqlC.ShowExceptionAutomatically = False

        Dim UniqeTwoCharCodeCountry As New List(Of String)

        Dim englishName As String = String.Empty
        Dim twoLetterName As String = String.Empty

        For Each culture As CultureInfo In CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            Dim region As New RegionInfo(culture.LCID)

            ' Deduplication is by English name, so cultures sharing a region, such as several
            ' languages of one country, insert one row.
            If Not UniqeTwoCharCodeCountry.Contains(region.EnglishName) Then
                UniqeTwoCharCodeCountry.Add(region.EnglishName)
                twoLetterName = region.TwoLetterISORegionName
                englishName = region.EnglishName
                ' Doubling single quotes keeps names containing apostrophes valid as SQL literals.
                sqlC.Execute("insert into tblCountry(CountryID,Country)Values(" & intID & ",'" & englishName.Replace("'", "''") & "')")
                ' The ID grows only on insert, so IDs run consecutively 1, 2, 3 with no gaps for
                ' skipped duplicates.
                intID += 1
            End If


        Next

    End Sub

End Class
