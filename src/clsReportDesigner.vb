' Generates a report definition (RDLC) file from a list of designer controls and uses
' ReportParameter from the WinForms reporting library for the parameter list. CreateReport is the
' entry point. It loads page setup from tblReportXML, orders the body field boxes and splits them
' into up to two detail rows. It then writes a tablix whose columns, header row, detail rows and
' hierarchy come from the helper methods, followed by header and footer items, page settings, the
' data source, parameters and two datasets. The helpers all read the control list and page values
' that CreateReport stores in fields, so they only work after it has set them. Each text box,
' rectangle or image is emitted by constructing the nested RDLCTextBox class, whose constructor
' writes its XML straight into the shared XmlTextWriter at the writer's current position.
Imports System.Xml
Imports Microsoft.Reporting.WinForms


''' <summary>
''' Callers fill the public settings before calling CreateReport. Any dataset setting left empty
''' receives a fixed default there, and that default then stays in the field for later calls on the
''' same instance.
''' </summary>
Public Class clsReportDesigner
    Public CompanyName As String
    Public CompanyAddress As String
    ''' <summary>
    ''' Destination of the generated file. CreateReport opens the writer on this path and returns
    ''' the same path on success.
    ''' </summary>
    Public FilePath As String
    ''' <summary>
    ''' DataSetName through TableAdapter describe the main dataset that CreateDataSetQueryFields
    ''' writes, including the schema path, table and table adapter names placed in the designer
    ''' metadata.
    ''' </summary>
    Public DataSetName As String
    Public DataSetPath As String
    Public DataSourceName As String
    Public TableName As String
    Public TableAdapter As String
    ''' <summary>
    ''' Written verbatim into rd:DataSourceID and rd:ReportID. CreateReport substitutes fixed
    ''' identifiers when these are empty.
    ''' </summary>
    Public DataSourceID As String
    Public ReportID As String
    ''' <summary>
    ''' CreateReport sets this to the text &lt;None&gt; when it is empty.
    ''' </summary>
    Public ReportCriteriaString As String
    Public ReportName As String

    ''' <summary>
    ''' Paper size and margins are read from tblReportXML with Val, so missing or non-numeric text
    ''' gives 0. The code writes them with an in suffix, so they are treated as inches.
    ''' </summary>
    Private mPaperWidth As Double
    ''' <summary>
    ''' Shared so that the nested RDLCTextBox can read it. Zero moves footer controls into the body
    ''' instead of a PageFooter. It is only assigned when a page setup row exists, so otherwise it
    ''' keeps the value of the last CreateReport call that found one.
    ''' </summary>
    Private Shared mPaperHeight As Double
    ''' <summary>
    ''' Added into the tablix height, the body height and each tablix row height.
    ''' </summary>
    Private mItemCaptionSize As Double
    Private mTopMargin As Double
    Private mBottomMargin As Double
    Private mLeftMargin As Double
    Private mRightMargin As Double
    Private mTopBorder As String
    Private mBottomBorder As String
    Private mLeftBorder As String
    Private mRightBorder As String
    ''' <summary>
    ''' Key for the tblReportXML lookups in CreateReport and CreateTablixHeaders. Shared by all
    ''' instances, so the latest CreateReport call determines the values that CreateTablixHeaders
    ''' uses.
    ''' </summary>
    Private Shared mReportName As String
    Private Shared mVchtypeID As Integer

    ''' <summary>
    ''' Layout of the whole report, assigned at the start of CreateReport. Every helper iterates it,
    ''' so it must be set before any of them runs.
    ''' </summary>
    Private mrptControls As List(Of clsReportControls)

    ''' <summary>
    ''' Counter used to build default names such as TextBox7. It is never reset. SetVariables and
    ''' the writing constructor both advance it, so each box built through that constructor consumes
    ''' two numbers.
    ''' </summary>
    Private Shared TextBoxIndex As Integer = 1
    ''' <summary>
    ''' Turns one designer control's properties into report markup. SetVariables normalises the
    ''' string inputs and fills in defaults. The writing constructor then calls CreateTextBox, which
    ''' emits a Rectangle, an Image or a Textbox. Geometry is kept as strings that already carry
    ''' their unit, so they can be written directly.
    ''' </summary>
    Private Class RDLCTextBox
        Private Name As String
        ''' <summary>
        ''' Text runs of the box. The array starts with eleven Nothing slots and is replaced in
        ''' SetVariables by a Split result or a two-slot array. CreateTextBox writes one run for
        ''' each slot that is not Nothing.
        ''' </summary>
        Private Values(10) As String
        Private Section As clsReportControls.Sections
        Private Top As String
        Private Left As String
        Private Width As String
        Private Height As String
        Private Zindex As String
        Private Alignment As String
        Private FontFamily As String
        Private FontSize As String
        Private FontWeight As String
        Private FontStyle As String
        Private TextDecoration As String
        Private Color As String
        Private TextBorderColor As String
        Private TextBorderStyle As String
        Private BackGroundColor As String
        Private LeftBorder As Boolean
        Private RightBorder As Boolean
        Private TopBorder As Boolean
        Private BottomnBorder As Boolean
        ''' <summary>
        ''' CreateTextBox checks these in order: a box takes precedence over an image, and the
        ''' barcode flag only changes the font used by the text runs.
        ''' </summary>
        Private blnIsBox As Boolean
        Private blnIsBarcode As Boolean
        Private blnIsImage As Boolean

        ''' <summary>
        ''' Reapplies the unit-suffix check to the four dimensions. SetVariables already runs this
        ''' check once at its end.
        ''' </summary>
        Public Sub RecheckVariables()
            CheckVariables()
        End Sub

        ''' <summary>
        ''' Fills every field from string inputs, substituting defaults for empty ones, and converts
        ''' True/False flags into RDL keywords. Errors are shown in a message box rather than
        ''' raised, so a failure leaves the fields partly set.
        ''' </summary>
        Private Sub SetVariables(ByVal TextBoxSection As clsReportControls.Sections, ByVal strName As String, ByVal strValue As String, ByVal strTop As String, ByVal strLeft As String, ByVal strWidth As String, ByVal strHeight As String, ByVal strFontFamily As String, ByVal strFontSize As String, ByVal strFontWeight As String,
                            ByVal strFontColor As String, ByVal strFontStyle As String, ByVal strTextDecoration As String, ByVal strZindex As String, ByVal strAlignment As String, ByVal strTextBorderColor As String, ByVal strTextBorderStyle As String, ByVal blnLeftBorder As Boolean, ByVal blnRightBorder As Boolean,
                             ByVal blnTopBorder As Boolean, ByVal blnBottomnBorder As Boolean, ByVal strBackGroundColor As String, ByVal IsBox As Boolean, ByVal IsImage As Boolean, ByVal IsBarcode As Boolean)
            Try
                ' An empty name becomes TextBox plus the shared counter, for example TextBox7.
                ' Report item names must be unique in a report definition, and the counter keeps
                ' generated names distinct.
                Name = IIf(strName = "", "TextBox" & TextBoxIndex, strName)
                TextBoxIndex = TextBoxIndex + 1
                blnIsBox = IsBox
                blnIsImage = IsImage
                blnIsBarcode = IsBarcode
                Section = TextBoxSection
                ' A value containing @@ is split into separate text runs. For example, Total:
                ' @@<NetAmount> gives the runs Total: and <NetAmount>, which CreateTextRun writes
                ' as a literal and as a parameter expression.
                If strValue <> "" Then
                    If InStr(1, strValue, "@@") > 0 Then
                        Values = Split(strValue, "@@")
                    Else
                        ' ReDim to upper bound 1 leaves slot 1 as Nothing, so only slot 0 is
                        ' written as a run.
                        ReDim Values(1)
                        Values(0) = strValue
                    End If
                Else
                    ' Empty input keeps the original eleven-slot array with only slot 0 set to an
                    ' empty string, which produces one empty run.
                    Values(0) = ""
                End If
                ' Val reads only the leading number, so an input such as 22.123456pt becomes
                ' 22.123456, is rounded to four decimals and is re-tagged as 22.1235pt.
                If mPaperHeight = 0 Then
                    Top = Math.Round(Val(strTop), 4) & "pt"
                Else
                    Top = Math.Round(Val(strTop), 4) & "pt"
                End If
                ' Left, width and height follow the same rule. Text that does not start with a
                ' number becomes 0pt.
                Left = Math.Round(Val(strLeft), 4) & "pt"
                Width = Math.Round(Val(strWidth), 4) & "pt"
                Height = Math.Round(Val(strHeight), 4) & "pt"
                ' Empty style inputs fall back to fixed defaults: ZIndex 1, Left alignment, Tahoma
                ' and 11pt. Callers pass TextAlign.ToString, whose names Left, Right and Center
                ' are written unchanged.
                Zindex = IIf(strZindex = "", "1", strZindex)
                Alignment = IIf(strAlignment = "", "Left", strAlignment)
                FontFamily = IIf(strFontFamily = "", "Tahoma", strFontFamily)
                FontSize = IIf(strFontSize = "", "11pt", strFontSize)
                ' Callers pass Font.Bold.ToString, which is True or False. True maps to Bold, and
                ' blank or False maps to Normal. Any other text is passed through as the weight
                ' name, for example the True or False caption flag from CreateTablixHeaders.
                If strFontWeight = "" Or strFontWeight.ToUpper = "FALSE" Then
                    FontWeight = "Normal"
                ElseIf strFontWeight.ToUpper = "TRUE" Then
                    FontWeight = "Bold"
                Else
                    FontWeight = strFontWeight
                End If
                ' The italic flag is mapped the same way: True gives Italic, blank or False gives
                ' Normal, and other text is kept.
                If strFontStyle = "" Or strFontStyle.ToUpper = "FALSE" Then
                    FontStyle = "Normal"
                ElseIf strFontStyle.ToUpper = "TRUE" Then
                    FontStyle = "Italic"
                Else
                    FontStyle = strFontStyle
                End If

                ' The underline flag gives Underline for True. Blank or False gives Normal.
                If strTextDecoration = "" Or strTextDecoration.ToUpper = "FALSE" Then
                    TextDecoration = "Normal"
                ElseIf strTextDecoration.ToUpper = "TRUE" Then
                    TextDecoration = "Underline"
                Else
                    TextDecoration = strTextDecoration
                End If
                ' Callers pass Black for the font colour. A blank colour falls back to a dark grey
                ' hex value.
                Color = IIf(strFontColor = "", "#4d4d4d", strFontColor)
                If strBackGroundColor <> "" Then
                    BackGroundColor = strBackGroundColor
                Else
                    BackGroundColor = "White"
                End If
                ' An empty border colour stays empty. An empty border style becomes None, which
                ' CreateTextBox writes as the default border.
                TextBorderColor = IIf(strTextBorderColor = "", "", strTextBorderColor)
                TextBorderStyle = IIf(strTextBorderStyle = "", "None", strTextBorderStyle)
                LeftBorder = blnLeftBorder
                RightBorder = blnRightBorder
                TopBorder = blnTopBorder
                BottomnBorder = blnBottomnBorder
                ' Runs last. At this point all four dimensions already end in pt, so the check
                ' only matters for values set some other way.
                CheckVariables()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End Sub
        ''' <summary>
        ''' Appends pt to any dimension whose last two characters are neither pt nor cm, unless its
        ''' numeric value is zero. For example, 15 becomes 15pt, while 0 and 2cm stay as they are.
        ''' </summary>
        Private Sub CheckVariables()
            Try
                Dim str As String = Right(Top, 2)
                If str <> "pt" And str <> "cm" Then
                    If Val(Top) <> 0 Then
                        Top = Top & "pt"
                    End If
                End If
                str = Right(Left, 2)
                If str <> "pt" And str <> "cm" Then
                    If Val(Left) <> 0 Then
                        Left = Left & "pt"
                    End If
                End If
                str = Right(Width, 2)
                If str <> "pt" And str <> "cm" Then
                    If Val(Width) <> 0 Then
                        Width = Width & "pt"
                    End If
                End If
                str = Right(Height, 2)
                If str <> "pt" And str <> "cm" Then
                    If Val(Height) <> 0 Then
                        Height = Height & "pt"
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End Sub
        ''' <summary>
        ''' Sets the defaults only and writes nothing, unlike the other constructor. It still
        ''' advances the name counter through SetVariables.
        ''' </summary>
        Public Sub New()
            SetVariables(clsReportControls.Sections.PageFooter, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", False, False, False, False, "", False, False, False)
        End Sub
        ''' <summary>
        ''' Writes the element at the writer's current position as a side effect. Callers therefore
        ''' construct one of these between the start and end elements of its container, and keep the
        ''' resulting object only in a local.
        ''' </summary>
        Public Sub New(ByVal writer As XmlTextWriter, ByVal Section As clsReportControls.Sections, ByVal strName As String, ByVal strValue As String, ByVal strTop As String, ByVal strLeft As String, ByVal strWidth As String, ByVal strHeight As String, ByVal strFontFamily As String, ByVal strFontSize As String, ByVal strFontWeight As String, ByVal strFontColor As String,
                       ByVal strFontStyle As String, ByVal strTextDecoration As String, ByVal strZindex As String, ByVal strAlignment As String, ByVal strTextBorderColor As String, ByVal strTextBorderStyle As String, ByVal blnLeftBorder As Boolean, ByVal blnRightBorder As Boolean, ByVal blnTopBorder As Boolean, ByVal blnBottomnBorder As Boolean, ByVal strBackGroundColor As String, ByVal IsBox As Boolean,
                       ByVal IsImage As Boolean, ByVal IsBarcode As Boolean)
            SetVariables(Section, strName, strValue, strTop, strLeft, strWidth, strHeight, strFontFamily, strFontSize, strFontWeight, strFontColor, strFontStyle, strTextDecoration, strZindex, strAlignment, strTextBorderColor, strTextBorderStyle, blnLeftBorder, blnRightBorder, blnTopBorder, blnBottomnBorder, strBackGroundColor, IsBox, IsImage, IsBarcode)
            CreateTextBox(writer)
            TextBoxIndex = TextBoxIndex + 1
        End Sub
        ''' <summary>
        ''' Writes a Rectangle with KeepTogether, position, size and ZIndex 1. Its Style holds a
        ''' default border of None. Each side then gets a black colour, and a Solid style only where
        ''' its flag is set, so unflagged sides keep the None default.
        ''' </summary>
        Private Sub DrawBox(ByVal writer As XmlTextWriter)
            Try
                writer.WriteStartElement("Rectangle")
                writer.WriteAttributeString("Name", Name)
                writer.WriteStartElement("KeepTogether")
                writer.WriteString("true")
                writer.WriteEndElement()
                writer.WriteStartElement("Top")
                writer.WriteString(Top.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Left")
                writer.WriteString(Left.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Height")
                writer.WriteString(Height.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Width")
                writer.WriteString(Width.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("ZIndex")
                writer.WriteString("1")
                writer.WriteEndElement()
                writer.WriteStartElement("Style")

                writer.WriteStartElement("Border")
                writer.WriteStartElement("Style")
                writer.WriteString("None")
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("TopBorder")
                writer.WriteStartElement("Color")
                writer.WriteString("Black")
                writer.WriteEndElement()

                ' A side element is always written with a colour. The style is added only for a
                ' flagged side.
                If TopBorder = True Then
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()

                writer.WriteStartElement("BottomBorder")
                writer.WriteStartElement("Color")
                writer.WriteString("Black")
                writer.WriteEndElement()
                If BottomnBorder = True Then
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()
                writer.WriteStartElement("LeftBorder")
                writer.WriteStartElement("Color")
                writer.WriteString("Black")
                writer.WriteEndElement()
                If LeftBorder = True Then
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()
                writer.WriteStartElement("RightBorder")
                writer.WriteStartElement("Color")
                writer.WriteString("Black")
                writer.WriteEndElement()
                If RightBorder = True Then
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()

                ' Closes Style and then Rectangle, leaving the writer at the container level.
                writer.WriteEndElement()
                writer.WriteEndElement()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End Sub

        ''' <summary>
        ''' Writes an Image bound to the first value of a DSImages field named by the box's first
        ''' text run. For example, a value of HImage1 gives =First(Fields!HImage1.Value,
        ''' "DSImages"). The element name is the box name plus Image. Errors here are swallowed
        ''' without a message.
        ''' </summary>
        Private Sub DrawImage(ByVal writer As XmlTextWriter)
            Try
                writer.WriteStartElement("Image")
                writer.WriteAttributeString("Name", Name & "Image")
                ' Database source with a JPEG MIME type and FitProportional sizing, so the picture
                ' keeps its aspect ratio inside the given height and width.
                writer.WriteStartElement("Source")
                writer.WriteString("Database")
                writer.WriteEndElement()
                writer.WriteStartElement("Value")
                writer.WriteString("=First(Fields!" & Values(0) & ".Value, ""DSImages"")")
                writer.WriteEndElement()
                writer.WriteStartElement("MIMEType")
                writer.WriteString("image/jpeg")
                writer.WriteEndElement()
                writer.WriteStartElement("Sizing")
                writer.WriteString("FitProportional")
                writer.WriteEndElement()
                writer.WriteStartElement("Top")
                writer.WriteString(Top.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Left")
                writer.WriteString(Left.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Height")
                writer.WriteString(Height.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("Width")
                writer.WriteString(Width.ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("ZIndex")
                writer.WriteString("1")
                writer.WriteEndElement()
                writer.WriteStartElement("Style")
                writer.WriteStartElement("Border")
                writer.WriteStartElement("Style")
                writer.WriteString("None")
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndElement()

                writer.WriteEndElement()
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Dispatches on the box and image flags, and otherwise writes a Textbox with one paragraph
        ''' holding the text runs and the alignment. In the Body section the box is a tablix cell,
        ''' so CanGrow and explicit position are written only for other sections.
        ''' </summary>
        Private Sub CreateTextBox(ByVal writer As XmlTextWriter)
            Try
                ' Exit Sub after the box or image keeps the Textbox markup from also being written
                ' for the same control.
                If blnIsBox = True Then
                    DrawBox(writer)
                    Exit Sub
                End If
                If blnIsImage = True Then
                    DrawImage(writer)
                    Exit Sub
                End If
                writer.WriteStartElement("Textbox")
                writer.WriteAttributeString("Name", Name)
                If Section <> clsReportControls.Sections.Body Then
                    writer.WriteStartElement("CanGrow")
                    writer.WriteString("true")
                    writer.WriteEndElement()
                End If

                writer.WriteStartElement("KeepTogether")
                writer.WriteString("true")
                writer.WriteEndElement()


                writer.WriteStartElement("Paragraphs")


                writer.WriteStartElement("Paragraph")

                writer.WriteStartElement("TextRuns")
                ' Slots left as Nothing by ReDim or by the initial array are skipped. If every
                ' slot is Nothing, one empty run is written so the paragraph still contains a
                ' TextRun.
                Dim blnLastItemDone As Boolean = False
                For I As Integer = 0 To UBound(Values)
                    If Values(I) IsNot Nothing Then
                        CreateTextRun(writer, Values(I))

                        blnLastItemDone = True
                    End If
                Next
                If blnLastItemDone = False Then
                    CreateTextRun(writer, "")
                End If
                ' Closes TextRuns. The paragraph Style carrying TextAlign follows, and then the
                ' Paragraph and Paragraphs ends.
                writer.WriteEndElement()

                writer.WriteStartElement("Style")
                writer.WriteStartElement("TextAlign")
                writer.WriteString(Alignment)
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndElement()

                writer.WriteEndElement()

                ' Top, Left, Height and Width are written only outside the body. Tablix cells take
                ' their size from the tablix columns and rows.
                If Section <> clsReportControls.Sections.Body Then
                    writer.WriteStartElement("Top")
                    writer.WriteString(Top.ToString)
                    writer.WriteEndElement()
                    writer.WriteStartElement("Left")
                    writer.WriteString(Left.ToString)
                    writer.WriteEndElement()
                    writer.WriteStartElement("Height")
                    writer.WriteString(Height.ToString)
                    writer.WriteEndElement()
                    writer.WriteStartElement("Width")
                    writer.WriteString(Width.ToString)
                    writer.WriteEndElement()
                End If
                ' Every text box gets ZIndex 1, whatever Zindex holds.
                writer.WriteStartElement("ZIndex")
                writer.WriteString("1")
                writer.WriteEndElement()
                writer.WriteStartElement("Style")
                ' Border carries the default colour and style. The side elements below only add
                ' Solid for flagged sides.
                writer.WriteStartElement("Border")
                writer.WriteStartElement("Color")
                writer.WriteString(TextBorderColor)
                writer.WriteEndElement()
                writer.WriteStartElement("Style")
                writer.WriteString(TextBorderStyle)
                writer.WriteEndElement()
                writer.WriteEndElement()

                If TopBorder = True Then
                    writer.WriteStartElement("TopBorder")
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
                If BottomnBorder = True Then
                    writer.WriteStartElement("BottomBorder")
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
                If LeftBorder = True Then
                    writer.WriteStartElement("LeftBorder")
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
                If RightBorder = True Then
                    writer.WriteStartElement("RightBorder")
                    writer.WriteStartElement("Style")
                    writer.WriteString("Solid")
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
                ' Tablix cell boxes get 2pt padding on every side. Free-standing header and footer
                ' boxes get 0pt.
                Dim dblPadding As Double = 0
                If Section = clsReportControls.Sections.Body Then dblPadding = 2
                writer.WriteStartElement("PaddingLeft")
                writer.WriteString(dblPadding & "pt")
                writer.WriteEndElement()

                writer.WriteStartElement("PaddingRight")
                writer.WriteString(dblPadding & "pt")
                writer.WriteEndElement()

                writer.WriteStartElement("PaddingTop")
                writer.WriteString(dblPadding & "pt")
                writer.WriteEndElement()

                writer.WriteStartElement("PaddingBottom")
                writer.WriteString(dblPadding & "pt")
                writer.WriteEndElement()

                ' Closes the box Style and then the Textbox element.
                writer.WriteEndElement()
                writer.WriteEndElement()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End Sub
        ''' <summary>
        ''' Writes one TextRun. A whole value that matches a token in angle brackets, such as
        ''' &lt;PageNo&gt;, becomes a report expression. Anything else is written as literal text,
        ''' so Page &lt;PageNo&gt; stays literal unless it is split with @@ first.
        ''' </summary>
        Private Sub CreateTextRun(ByVal writer As XmlTextWriter, ByVal TextValue As String)
            Try
                writer.WriteStartElement("TextRun")
                writer.WriteStartElement("Value")
                Dim str As String
                Select Case TextValue
                    ' Token names map to report parameters of the same name. The report only
                    ' resolves them if CreateParameters received a ReportParameter with that name.
                    Case "<CompanyName>"
                        str = "=Parameters!CompanyName.Value"
                    Case "<CompanyAddress>"
                        str = "=Parameters!CompanyAddress.Value"
                    ' Date and time come from the report's execution time, formatted as a short
                    ' date and a short time.
                    Case "<ExecDate>"
                        str = "=FormatDateTime(Globals!ExecutionTime,dateformat.ShortDate)"
                    Case "<ExecTime>"
                        str = "=FormatDateTime(Globals!ExecutionTime,dateformat.ShortTime)"
                    Case "<PrintCopy>"
                        str = "=Parameters!PrintCopy.Value"
                    ' Page number and total pages use the built-in globals rather than parameters.
                    Case "<PageNo>"
                        str = "=Globals!PageNumber"
                    Case "<TotalPages>"
                        str = "=Globals!TotalPages"

                    ' Each remaining token maps one to one to =Parameters!Name.Value, where Name
                    ' is the text inside the brackets, including its exact capitalisation.
                    Case "<ReportName>"
                        str = "=Parameters!ReportName.Value"
                    Case "<ReportCriteria>"
                        str = "=Parameters!ReportCriteria.Value"

                    Case "<DeliveryDetails>"
                        str = "=Parameters!DeliveryDetails.Value"
                    Case "<DespatchDetails>"
                        str = "=Parameters!DespatchDetails.Value"
                    Case "<termsOfDelivery>"
                        str = "=Parameters!termsOfDelivery.Value"
                    Case "<Outstanding>"
                        str = "=Parameters!Outstanding.Value"
                    Case "<CashDesk>"
                        str = "=Parameters!CashDesk.Value"
                    Case "<CustomerPoints>"
                        str = "=Parameters!CustomerPoints.Value"
                    Case "<PartyAddress>"
                        str = "=Parameters!PartyAddress.Value"
                    Case "<Party>"
                        str = "=Parameters!Party.Value"
                    Case "<GStType>"
                        str = "=Parameters!GStType.Value"
                    Case "<PartyCode>"
                        str = "=Parameters!PartyCode.Value"
                    Case "<MobileNo>"
                        str = "=Parameters!MobileNo.Value"
                    Case "<email>"
                        str = "=Parameters!email.Value"
                    Case "<PARTYGSTIN>"
                        str = "=Parameters!PARTYGSTIN.Value"
                    Case "<StateCode>"
                        str = "=Parameters!StateCode.Value"
                    Case "<BillType>"
                        str = "=Parameters!BillType.Value"
                    Case "<PriceList>"
                        str = "=Parameters!PriceList.Value"
                    Case "<Costcentre>"
                        str = "=Parameters!Costcentre.Value"
                    Case "<AGENT>"
                        str = "=Parameters!AGENT.Value"

                    Case "<InvNo>"
                        str = "=Parameters!InvNo.Value"
                    Case "<InvDate>"
                        str = "=Parameters!InvDate.Value"
                    Case "<BillTime>"
                        str = "=Parameters!BillTime.Value"
                    Case "<MOP>"
                        str = "=Parameters!MOP.Value"
                    Case "<Taxmode>"
                        str = "=Parameters!Taxmode.Value"
                    Case "<SalesMan>"
                        str = "=Parameters!SalesMan.Value"
                    Case "<QtyTotal>"
                        str = "=Parameters!QtyTotal.Value"
                    Case "<TaxSplit>"
                        str = "=Parameters!TaxSplit.Value"
                    Case "<UserName>"
                        str = "=Parameters!UserName.Value"
                    Case "<InvNoBarcodeH>"
                        str = "=Parameters!InvNoBarcodeH.Value"
                    Case "<ReturnAmt>"
                        str = "=Parameters!ReturnAmt.Value"
                    Case "<InvNoBarcodeF>"
                        str = "=Parameters!InvNoBarcodeF.Value"

                    Case "<GrossAmt>"
                        str = "=Parameters!GrossAmt.Value"
                    Case "<ItemDiscountTotal>"
                        str = "=Parameters!ItemDiscountTotal.Value"
                    Case "<TaxAmt>"
                        str = "=Parameters!TaxAmt.Value"
                    Case "<Taxable>"
                        str = "=Parameters!Taxable.Value"
                    Case "<NonTaxable>"
                        str = "=Parameters!NonTaxable.Value"
                    Case "<CGSTTotal>"
                        str = "=Parameters!CGSTTotal.Value"
                    Case "<SGSTTotal>"
                        str = "=Parameters!SGSTTotal.Value"
                    Case "<IGSTTotal>"
                        str = "=Parameters!IGSTTotal.Value"
                    Case "<FloodCessTot>"
                        str = "=Parameters!FloodCessTot.Value"
                    Case "<NetAmount>"
                        str = "=Parameters!NetAmount.Value"
                    Case "<OtherExpense>"
                        str = "=Parameters!OtherExpense.Value"
                    Case "<UserNarration>"
                        str = "=Parameters!UserNarration.Value"
                    Case "<DiscPer>"
                        str = "=Parameters!DiscPer.Value"
                    Case "<Discount>"
                        str = "=Parameters!Discount.Value"
                    Case "<CashDiscount>"
                        str = "=Parameters!CashDiscount.Value"
                    Case "<RoundOFF>"
                        str = "=Parameters!RoundOFF.Value"
                    Case "<EffectiveDate>"
                        str = "=Parameters!EffectiveDate.Value"
                    Case "<RefNo>"
                        str = "=Parameters!RefNo.Value"
                    Case "<BillAmt>"
                        str = "=Parameters!BillAmt.Value"
                    Case "<InWords>"
                        str = "=Parameters!InWords.Value"
                    Case "<CardAmount>"
                        str = "=Parameters!CardAmount.Value"
                    Case "<CardNotes>"
                        str = "=Parameters!CardNotes.Value"
                    Case "<CreditAmount>"
                        str = "=Parameters!CreditAmount.Value"
                    Case "<BankTransferAmount>"
                        str = "=Parameters!BankTransferAmount.Value"
                    Case "<ChequeAmount>"
                        str = "=Parameters!ChequeAmount.Value"
                    Case "<WalletsAmount>"
                        str = "=Parameters!WalletsAmount.Value"
                    Case "<Cash>"
                        str = "=Parameters!Cash.Value"
                    Case "<BalanceAmount>"
                        str = "=Parameters!BalanceAmount.Value"
                    Case "<Savings>"
                        str = "=Parameters!Savings.Value"
                    Case "<SlNoTot>"
                        str = "=Parameters!SlNoTot.Value"
                    ' Unmatched text is written unchanged. This includes field expressions such as
                    ' =Fields!Qty.Value passed by CreateTablixRows.
                    Case Else
                        str = TextValue

                End Select
                ' Barcode runs ignore the box's font family, style, weight and colour. They use
                ' the Code 128 font family in black at the box's font size.
                If blnIsBarcode Then

                    Dim objCode As New BarcodeFree.Code128
                    writer.WriteString(str)

                    ' Closes Value so the run's Style can follow as its sibling inside the
                    ' TextRun.
                    writer.WriteEndElement()
                    writer.WriteStartElement("Style")
                    writer.WriteStartElement("FontFamily")
                    writer.WriteString("Code 128")
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontSize")
                    writer.WriteString(FontSize)
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontStyle")
                    writer.WriteString("Normal")
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontWeight")
                    writer.WriteString("Normal")
                    writer.WriteEndElement()
                    writer.WriteStartElement("Color")
                    writer.WriteString("Black")
                    writer.WriteEndElement()
                Else
                    writer.WriteString(str)

                    writer.WriteEndElement()
                    writer.WriteStartElement("Style")
                    writer.WriteStartElement("FontFamily")
                    writer.WriteString(FontFamily)
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontSize")
                    writer.WriteString(FontSize)
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontStyle")
                    writer.WriteString(FontStyle)
                    writer.WriteEndElement()
                    writer.WriteStartElement("FontWeight")
                    writer.WriteString(FontWeight)
                    writer.WriteEndElement()
                    writer.WriteStartElement("Color")
                    writer.WriteString(Color)
                    writer.WriteEndElement()
                End If


                ' Closes the run Style and then TextRun.
                writer.WriteEndElement()
                writer.WriteEndElement()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End Sub
    End Class
    ''' <summary>
    ''' Builds the complete report file and returns its path, or returns an empty string after
    ''' showing the error. rs supplies the main dataset's columns, rptControls the layout, Params
    ''' the declared parameters and VchtypeID part of the page setup key. Elements are written in
    ''' sequence on one writer, so moving a helper call changes where its markup lands.
    ''' </summary>
    Public Function CreateReport(ByVal rs As sqlControl, ByVal ReportName As String, ByVal rptControls As List(Of clsReportControls), ByVal Params As List(Of ReportParameter), ByVal VchtypeID As Integer) As String
        Try
            ' Stored for CreateTablixHeaders, which runs its own tblReportXML query with the same
            ' report name and voucher type.
            mReportName = ReportName
            mVchtypeID = VchtypeID
            mrptControls = rptControls
            Dim FilePath As String
            FilePath = Me.FilePath
            ' Empty settings receive fixed defaults. The defaults are written back into the public
            ' fields, so they persist on this instance.
            If DataSetName = "" Then DataSetName = "DSSales"
            If DataSourceName = "" Then DataSourceName = "IBizERPDemo36DataSet"
            ' Fixed identifiers used for rd:DataSourceID and rd:ReportID when none were set by the
            ' caller.
            If DataSourceID = "" Then DataSourceID = "49072f4b-846a-4a95-a366-09c58c4a316d"
            If ReportID = "" Then ReportID = "a52234b8-7569-42c4-9a15-1b19be3c1bb3"
            ' Schema path defaults to an .xsd file in the application's startup folder.
            If DataSetPath = "" Then DataSetPath = Application.StartupPath & "\IBizERPDemo36DataSet.xsd"
            If TableName = "" Then TableName = "SalesItem"
            If TableAdapter = "" Then TableAdapter = "SalesItemTableAdapter"
            If ReportCriteriaString = "" Then ReportCriteriaString = "<None>"
            Dim rsPageSetup As New sqlControl
            ' Page setup is looked up by report name and voucher type. Single quotes in the name
            ' are doubled so the SQL literal stays intact, for example Cust's Bill becomes
            ' 'Cust''s Bill'.
            rsPageSetup.Open("Select ReportID,PaperWidth,PaperHeight,ItemCaptionSize,TopMargin,BottomMargin,LeftMargin,RightMargin,TopBorder,BottomBorder,LeftBorder,RightBorder From tblReportXML Where ReportName='" & Replace(mReportName, "'", "''") & "' and VchtypeID=" & VchtypeID)
            ' Without a matching row, width, margins and caption size keep their previous values
            ' (zero on a new instance), and the shared paper height keeps whatever it last held.
            If Not rsPageSetup.eof() Then
                mPaperWidth = Val(rsPageSetup("PaperWidth"))
                mPaperHeight = Val(rsPageSetup("PaperHeight"))
                mItemCaptionSize = Val(rsPageSetup("ItemCaptionSize"))
                mTopMargin = Val(rsPageSetup("TopMargin"))
                mBottomMargin = Val(rsPageSetup("BottomMargin"))
                mLeftMargin = Val(rsPageSetup("LeftMargin"))
                mRightMargin = Val(rsPageSetup("RightMargin"))
                mTopBorder = rsPageSetup("TopBorder")
                mBottomBorder = rsPageSetup("BottomBorder")
                mLeftBorder = rsPageSetup("LeftBorder")
                mRightBorder = rsPageSetup("RightBorder")
            End If

            Dim writer As XmlTextWriter
            ' Opens the output file for UTF-8 writing, replacing any existing file, with two-space
            ' indentation.
            writer = New XmlTextWriter(FilePath, System.Text.Encoding.UTF8)
            writer.WriteStartDocument(True)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("Report")
            writer.WriteAttributeString("xmlns", "http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition")
            writer.WriteAttributeString("xmlns:rd", "http://schemas.microsoft.com/SQLServer/reporting/reportdesigner")
            writer.WriteStartElement("Body")
            writer.WriteStartElement("ReportItems")
            ' All body field boxes are placed in a single tablix named Tablix1 that is bound to
            ' the main dataset.
            writer.WriteStartElement("Tablix")
            writer.WriteAttributeString("Name", "Tablix1")

            writer.WriteStartElement("TablixBody")

            Dim rptControls2 As List(Of clsReportControls)
            ' ReorderItemList returns the visible body field boxes in placement order. It returns
            ' Nothing when the dataset has no columns.
            rptControls2 = ReorderItemList(rs)

            ' ItemTop1 takes the first body control's top scaled by three quarters. ItemTop2 takes
            ' the unscaled top of the first later body control whose top differs from ItemTop1. -1
            ' marks a value that was not found.
            Dim ItemTop1 As Double
            Dim ItemTop2 As Double
            ItemTop1 = -1
            ItemTop2 = -1
            For I As Integer = 0 To rptControls2.Count - 1
                If rptControls2(I).Section = clsReportControls.Sections.Body Then
                    If ItemTop1 < 0 Then
                        ItemTop1 = (rptControls2(I).Ctrl.Top * 3) / 4
                    Else

                        If ItemTop2 < 0 And Not ItemTop1 = rptControls2(I).Ctrl.Top Then
                            ItemTop2 = rptControls2(I).Ctrl.Top
                        End If


                    End If
                End If
            Next
            ' With a second row, Row1Ctrls collects controls whose top equals ItemTop1, and
            ' Row2Ctrls is built to line up with them column by column. Without one, the whole
            ' ordered list is the single row.
            Dim Row1Ctrls As New List(Of clsReportControls)
            Dim Row2Ctrls As New List(Of clsReportControls)
            If ItemTop2 >= 0 Then
                For I As Integer = 0 To rptControls2.Count - 1
                    If rptControls2(I).Ctrl.Top = ItemTop1 Then Row1Ctrls.Add(rptControls2(I))
                Next
                If Row1Ctrls.Count > 0 Then
                    For I As Integer = 0 To rptControls2.Count - 1
                        If rptControls2(I).Ctrl.Top = ItemTop2 Then
                            For J As Integer = 0 To Row1Ctrls.Count - 1
                                ' A second-row control goes under the first-row control with the
                                ' same left edge, and blank Body text boxes fill the columns
                                ' before it. For example, with first-row lefts 10, 80 and 150 and
                                ' a second-row control at 150, two blanks are added and then the
                                ' control, giving three cells.
                                If rptControls2(I).Ctrl.Left = Row1Ctrls(J).Ctrl.Left Then
                                    For K As Integer = Row2Ctrls.Count To J - 1
                                        Row2Ctrls.Add(New clsReportControls(clsReportControls.ControlDef.TextBox, clsReportControls.Sections.Body, New ReportItemTextBoxDCS, rptControls2(I).SectionTop, rptControls2(I).SectionLeft, rptControls2(I).SectionHeight))
                                    Next
                                    Row2Ctrls.Add(rptControls2(I))
                                End If
                            Next
                        End If
                    Next
                    ' Pads the second row with blanks, built from the first ordered control's
                    ' section values, until it has as many cells as the first row.
                    For J As Integer = Row2Ctrls.Count To Row1Ctrls.Count - 1
                        Row2Ctrls.Add(New clsReportControls(clsReportControls.ControlDef.TextBox, clsReportControls.Sections.Body, New ReportItemTextBoxDCS, rptControls2(0).SectionTop, rptControls2(0).SectionLeft, rptControls2(0).SectionHeight))
                    Next
                End If
            Else
                Row1Ctrls = rptControls2
            End If
            ' Column widths come from the first row only. The second row relies on the padding to
            ' fit the same columns.
            CreateTablixColumns(rs, writer, Row1Ctrls)

            Dim fc As Integer = rs.FieldCount()
            Dim FixedColCount As Integer = 2
            Dim RowVisibleCondition1 As String = ""
            Dim RowVisibleCondition2 As String = ""
            ' Rows are written only when the dataset has columns: the header row first, then one
            ' or two detail rows. Each detail row returns an expression that is true when all its
            ' fields are empty or zero.
            If fc > 0 Then
                writer.WriteStartElement("TablixRows")
                CreateTablixHeaders(rs, writer, Row1Ctrls, "1")

                RowVisibleCondition1 = CreateTablixRows(rs, writer, Row1Ctrls, ItemTop1, ItemTop2, 1)
                If ItemTop2 >= 0 Then
                    ' Only the second row's condition is later used, to hide that row.
                    RowVisibleCondition2 = CreateTablixRows(rs, writer, Row2Ctrls, ItemTop1, ItemTop2, 2)
                End If
                writer.WriteEndElement()
            End If
            writer.WriteEndElement()


            ' Hierarchy and DataSetName follow TablixBody inside the Tablix element.
            CreateHierarchy(rs, writer, ItemTop1, RowVisibleCondition1, ItemTop2, RowVisibleCondition2)
            writer.WriteStartElement("DataSetName")
            writer.WriteString(DataSetName)
            writer.WriteEndElement()

            Dim BodyTop As Double
            Dim Bodyheight As Double
            Dim BodyLeft As Double
            Dim ControlHeight As Double
            Dim ControlTop As Double
            ' FindAddTopForBodyItems fills ControlHeight and ControlTop. GetSectionSize then reads
            ' the body section's top, height and left from its first non-panel control.
            FindAddTopForBodyItems(ControlHeight, ControlTop)
            GetSectionSize(clsReportControls.Sections.Body, BodyTop, Bodyheight, BodyLeft)

            writer.WriteStartElement("Top")
            writer.WriteString(0 & "pt")
            writer.WriteEndElement()
            ' Tablix height is the body section height plus the caption size, for example 120 + 10
            ' gives 130pt.
            Dim dblTotalHeight As Double = Bodyheight + mItemCaptionSize
            writer.WriteStartElement("Height")
            writer.WriteString(dblTotalHeight & "pt")
            writer.WriteEndElement()
            ' Width is the paper width minus both side margins, for example 8.5 - 0.25 - 0.25
            ' gives 8in. It is skipped when no paper width is known.
            If mPaperWidth > 0 Then
                writer.WriteStartElement("Width")
                writer.WriteString(mPaperWidth - mLeftMargin - mRightMargin & "in")
                writer.WriteEndElement()
            End If
            ' Tablix style: no border in general, but a solid line along its bottom edge.
            writer.WriteStartElement("Style")
            writer.WriteStartElement("Border")
            writer.WriteStartElement("Style")
            writer.WriteString("None")
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("BottomBorder")
            writer.WriteStartElement("Style")
            writer.WriteString("Solid")
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
            ' With no paper height, footer controls are written as ordinary report items beside
            ' the tablix instead of in a PageFooter. Their tops are their section top plus their
            ' own scaled top.
            If mPaperHeight = 0 Then
                CreateReportTextBox(writer, clsReportControls.Sections.PageFooter, False)
            End If
            writer.WriteEndElement()


            ' Body height is recomputed. With no paper height, the footer section's height is
            ' added because the footer items now sit in the body. Otherwise SectionHeight stays 0.
            GetSectionSize(clsReportControls.Sections.Body, BodyTop, Bodyheight, BodyLeft)
            Dim SectionHeight As Double

            If mPaperHeight = 0 Then GetSectionSize(clsReportControls.Sections.PageFooter, BodyTop, SectionHeight, BodyLeft)

            Bodyheight = Bodyheight + mItemCaptionSize + SectionHeight
            writer.WriteStartElement("Height")
            ' 4pt is added on top of the body, caption and footer heights, for example 120 + 10 +
            ' 40 + 4 gives 174pt.
            writer.WriteString(Bodyheight + 4 & "pt")
            writer.WriteEndElement()
            Dim blnWriteBorderStyle As Boolean = False


            ' Body style. Each side flagged on the control named pnlBody gets a Solid border. If
            ' no side is flagged, a Border of None is written instead.
            writer.WriteStartElement("Style")
            For Each itm As clsReportControls In mrptControls
                If itm.Ctrl.Name = "pnlBody" Then
                    If DirectCast(itm.Ctrl, ReportPanelDCS).BottomBorder Then
                        writer.WriteStartElement("BottomBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).TopBorder Then
                        writer.WriteStartElement("TopBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).LeftBorder Then
                        writer.WriteStartElement("LeftBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).RightBorder Then
                        writer.WriteStartElement("RightBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If


                End If
            Next
            If blnWriteBorderStyle = False Then
                writer.WriteStartElement("Border")
                writer.WriteStartElement("Style")
                writer.WriteString("None")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If

            ' Body background comes from the BodyImage column of DSImages and is clipped, not
            ' repeated.
            writer.WriteStartElement("BackgroundImage")
            writer.WriteStartElement("Source")
            writer.WriteString("Database")
            writer.WriteEndElement()
            writer.WriteStartElement("Value")
            writer.WriteString("=First(Fields!BodyImage.Value, ""DSImages"")")
            writer.WriteEndElement()
            writer.WriteStartElement("MIMEType")
            writer.WriteString("image/jpeg")
            writer.WriteEndElement()
            writer.WriteStartElement("BackgroundRepeat")
            writer.WriteString("Clip")
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' Report width uses the same paper-minus-margins formula. It is written even when the
            ' paper width is 0, giving 0in with no margins.
            writer.WriteStartElement("Width")
            writer.WriteString(mPaperWidth - mLeftMargin - mRightMargin & "in")
            writer.WriteEndElement()

            ' Header height is taken from the first non-panel control in the PageHeader section.
            GetSectionSize(clsReportControls.Sections.PageHeader, BodyTop, Bodyheight, BodyLeft)

            writer.WriteStartElement("Page")

            ' The PageHeader is always written. CreateSections fills in its height, items, style
            ' and background.
            writer.WriteStartElement("PageHeader")
            CreateSections(writer, Bodyheight, clsReportControls.Sections.PageHeader)
            writer.WriteEndElement()

            ' A real PageFooter is written only when a paper height is set. False skips the
            ' body-extent calculation in CreateReportTextBox, and footer tops there are then
            ' written relative to the footer.
            If mPaperHeight > 0 Then
                writer.WriteStartElement("PageFooter")
                GetSectionSize(clsReportControls.Sections.PageFooter, BodyTop, Bodyheight, BodyLeft)
                CreateSections(writer, Bodyheight, clsReportControls.Sections.PageFooter, False)
                writer.WriteEndElement()
            End If

            ' Page size and margins are written only when a page setup row exists.
            If Not rsPageSetup.eof() Then
                If Val(rsPageSetup("PaperWidth")) > 0 Then
                    writer.WriteStartElement("PageWidth")
                    writer.WriteString(mPaperWidth & "in")
                    writer.WriteEndElement()
                End If
                If Val(rsPageSetup("PaperHeight")) > 0 Then
                    writer.WriteStartElement("PageHeight")
                    ' Page height and margins are written from the record's text rather than the
                    ' parsed numbers, with in appended. Each margin is written only when it is
                    ' positive.
                    writer.WriteString(rsPageSetup("PaperHeight") & "in")
                    writer.WriteEndElement()
                Else
                    writer.WriteStartElement("PageHeight")
                    ' Without a paper height, a fixed large page height is written instead.
                    writer.WriteString("454in")
                    writer.WriteEndElement()
                End If

                If Val(rsPageSetup("LeftMargin")) > 0 Then
                    writer.WriteStartElement("LeftMargin")
                    writer.WriteString(rsPageSetup("LeftMargin") & "in")
                    writer.WriteEndElement()
                End If

                If Val(rsPageSetup("RightMargin")) > 0 Then
                    writer.WriteStartElement("RightMargin")
                    writer.WriteString(rsPageSetup("RightMargin") & "in")
                    writer.WriteEndElement()
                End If

                If Val(rsPageSetup("TopMargin")) > 0 Then
                    writer.WriteStartElement("TopMargin")
                    writer.WriteString(rsPageSetup("TopMargin") & "in")
                    writer.WriteEndElement()
                End If

                If Val(rsPageSetup("BottomMargin")) > 0 Then
                    writer.WriteStartElement("BottomMargin")
                    writer.WriteString(rsPageSetup("BottomMargin") & "in")
                    writer.WriteEndElement()
                End If

                ' Page style: background from the BGImage column of DSImages, a default border of
                ' None, then each side's style from the record.
                writer.WriteStartElement("Style")

                writer.WriteStartElement("BackgroundImage")
                writer.WriteStartElement("Source")
                writer.WriteString("Database")
                writer.WriteEndElement()
                writer.WriteStartElement("Value")
                writer.WriteString("=First(Fields!BGImage.Value, ""DSImages"")")
                writer.WriteEndElement()
                writer.WriteStartElement("MIMEType")
                writer.WriteString("image/jpeg")
                writer.WriteEndElement()
                writer.WriteStartElement("BackgroundRepeat")
                writer.WriteString("Clip")
                writer.WriteEndElement()
                writer.WriteEndElement()

                writer.WriteStartElement("Border")
                writer.WriteStartElement("Style")
                writer.WriteString("None")
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("TopBorder")
                writer.WriteStartElement("Style")
                ' Side border style comes directly from the record. An empty value becomes None.
                If rsPageSetup("TopBorder") <> "" Then
                    writer.WriteString(rsPageSetup("TopBorder"))
                Else
                    writer.WriteString("None")
                End If
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("BottomBorder")
                writer.WriteStartElement("Style")
                If rsPageSetup("BottomBorder") <> "" Then
                    writer.WriteString(rsPageSetup("BottomBorder"))
                Else
                    writer.WriteString("None")
                End If
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("LeftBorder")
                writer.WriteStartElement("Style")
                If rsPageSetup("LeftBorder") <> "" Then
                    writer.WriteString(rsPageSetup("LeftBorder"))
                Else
                    writer.WriteString("None")
                End If
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("RightBorder")
                writer.WriteStartElement("Style")
                If rsPageSetup("RightBorder") <> "" Then
                    writer.WriteString(rsPageSetup("RightBorder"))
                Else
                    writer.WriteString("None")
                End If
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndElement()
            Else
                ' Without a page setup row the page gets an empty Style and no size or margins.
                writer.WriteStartElement("Style")
                writer.WriteEndElement()
            End If
            writer.WriteEndElement()
            writer.WriteStartElement("AutoRefresh")
            writer.WriteString("0")
            writer.WriteEndElement()
            writer.WriteStartElement("DataSources")

            ' One DataSet-provider data source with a placeholder connect string. Both datasets
            ' below name it as their data source.
            writer.WriteStartElement("DataSource")
            writer.WriteAttributeString("Name", DataSourceName)
            writer.WriteStartElement("ConnectionProperties")
            writer.WriteStartElement("DataProvider")
            writer.WriteString("System.Data.DataSet")
            writer.WriteEndElement()
            writer.WriteStartElement("ConnectString")
            writer.WriteString("/* Local Connection */")
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteStartElement("rd:DataSourceID")
            writer.WriteString(DataSourceID)
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' Declares the caller's parameters. Tokens in text boxes only resolve if a matching
            ' name is in Params.
            CreateParameters(writer, Params)

            writer.WriteStartElement("DataSets")
            ' Main dataset whose field list mirrors rs, using the name, schema, table and adapter
            ' settings defaulted above.
            CreateDataSetQueryFields(rs, writer, DataSetName, DataSetPath, DataSourceName, TableName, TableAdapter)

            Dim rsImage As New sqlControl
            ' The image dataset is declared from a one-row query that returns empty strings under
            ' the twelve image column names. The query only provides those column names, which
            ' match the names used in the image expressions.
            rsImage.Open("Select Top 1 '' as BGImage,'' as HeaderImage,'' as FooterImage,'' as BodyImage,'' as HImage1,'' as HImage2,'' as HImage3,'' as HImage4,'' as FImage1,'' as FImage2,'' as FImage3,'' as FImage4 From tblImageData ")
            CreateDataSetQueryFields(rsImage, writer, "DSImages", DataSetPath, DataSourceName, "tblImageData", "tblImageDataTableAdapter")
            writer.WriteEndElement()
            writer.WriteStartElement("rd:ReportUnitType")
            writer.WriteString("Inch")
            writer.WriteEndElement()
            writer.WriteStartElement("rd:ReportID")
            writer.WriteString(ReportID)
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndDocument()
            ' Closing the writer flushes the file before its path is returned.
            writer.Close()
            Return FilePath
        Catch ex As Exception
            ' On any error the message is shown and an empty string is returned instead of the
            ' path.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try


    End Function
    ''' <summary>
    ''' Writes the contents of a PageHeader or PageFooter: a height scaled to three quarters (for
    ''' example 80 gives 60pt), printing on the first and last pages, the section's items, a border
    ''' Style and a background image. Borders are read from the control named pnlPageHeader for
    ''' whichever section is written.
    ''' </summary>
    Private Sub CreateSections(ByVal writer As XmlTextWriter, ByVal SectionHeight As Double, ByVal section As clsReportControls.Sections, Optional ByVal blnFindTopPositionForFooterItems As Boolean = True)
        Try
            Dim blnWriteBorderStyle As Boolean = False
            writer.WriteStartElement("Height")
            writer.WriteString(SectionHeight - SectionHeight / 4 & "pt")
            writer.WriteEndElement()
            writer.WriteStartElement("PrintOnFirstPage")
            writer.WriteString("true")
            writer.WriteEndElement()
            writer.WriteStartElement("PrintOnLastPage")
            writer.WriteString("true")
            writer.WriteEndElement()
            ' True wraps the section's items in a ReportItems element, which CreateReportTextBox
            ' opens on the first matching control.
            CreateReportTextBox(writer, section, True, blnFindTopPositionForFooterItems)
            blnWriteBorderStyle = False
            writer.WriteStartElement("Style")
            For Each itm In mrptControls
                If itm.Ctrl.Name = "pnlPageHeader" Then
                    If DirectCast(itm.Ctrl, ReportPanelDCS).BottomBorder Then
                        writer.WriteStartElement("BottomBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True

                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).TopBorder Then
                        writer.WriteStartElement("TopBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).LeftBorder Then
                        writer.WriteStartElement("LeftBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                    If DirectCast(itm.Ctrl, ReportPanelDCS).RightBorder Then
                        writer.WriteStartElement("RightBorder")
                        writer.WriteStartElement("Style")
                        writer.WriteString("Solid")
                        writer.WriteEndElement()
                        writer.WriteEndElement()
                        blnWriteBorderStyle = True
                    End If
                End If
            Next
            If blnWriteBorderStyle = False Then
                writer.WriteStartElement("Border")
                writer.WriteStartElement("Style")
                writer.WriteString("None")
                writer.WriteEndElement()
                writer.WriteEndElement()
            End If

            writer.WriteStartElement("BackgroundImage")
            writer.WriteStartElement("Source")
            writer.WriteString("Database")
            writer.WriteEndElement()
            writer.WriteStartElement("Value")
            ' Each section binds its own DSImages column: HeaderImage, FooterImage, or BodyImage
            ' for any other section.
            If section = clsReportControls.Sections.PageHeader Then
                writer.WriteString("=First(Fields!HeaderImage.Value, ""DSImages"")")
            ElseIf section = clsReportControls.Sections.PageFooter Then
                writer.WriteString("=First(Fields!FooterImage.Value, ""DSImages"")")
            Else
                writer.WriteString("=First(Fields!BodyImage.Value, ""DSImages"")")
            End If
            writer.WriteEndElement()
            writer.WriteStartElement("MIMEType")
            writer.WriteString("image/jpeg")
            writer.WriteEndElement()
            writer.WriteStartElement("BackgroundRepeat")
            writer.WriteString("Clip")
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Declares each passed parameter as a String with a fixed prompt. An empty list writes no
    ''' ReportParameters element at all.
    ''' </summary>
    Private Sub CreateParameters(ByVal writer As XmlTextWriter, ByVal p As List(Of ReportParameter))
        Try
            If Not p.Count > 0 Then Exit Sub
            writer.WriteStartElement("ReportParameters")
            For J As Integer = 0 To p.Count - 1
                writer.WriteStartElement("ReportParameter")
                writer.WriteAttributeString("Name", p(J).Name.ToString)
                writer.WriteStartElement("DataType")
                writer.WriteString("String")
                writer.WriteEndElement()
                writer.WriteStartElement("Prompt")
                writer.WriteString("ReportParameter1")
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a Line item from ready-made strings. Callers must include units such as pt in top,
    ''' left, height and width, because nothing is appended here.
    ''' </summary>
    Public Sub DrawLine(ByVal writer As XmlTextWriter, ByVal linename As String, ByVal top As String, ByVal left As String, ByVal height As String, ByVal width As String, ByVal zindex As String, ByVal borderstyle As String)
        Try
            writer.WriteStartElement("Line")
            writer.WriteAttributeString("Name", linename)
            writer.WriteStartElement("Top")
            writer.WriteString(top.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Left")
            writer.WriteString(left.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Height")
            writer.WriteString(height.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Width")
            writer.WriteString(width.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("ZIndex")
            writer.WriteString(zindex.ToString)
            writer.WriteEndElement()
            writer.WriteStartElement("Style")
            writer.WriteStartElement("Border")
            writer.WriteStartElement("Style")
            writer.WriteString(borderstyle.ToString)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()

            writer.WriteEndElement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one DataSet whose fields mirror the columns of rs by name. Each rd:TypeName is the
    ''' .NET type of the object returned by rs.fields for that column. The designer metadata names
    ''' the schema, table and table adapter with Fill and GetData methods. It serves both the main
    ''' dataset and DSImages.
    ''' </summary>
    Private Sub CreateDataSetQueryFields(ByVal rs As sqlControl, ByVal writer As XmlTextWriter, ByVal DataSetName As String, ByVal DataSetPath As String, ByVal DataSourceName As String, ByVal TableName As String, ByVal TableAdapter As String)
        Try
            writer.WriteStartElement("DataSet")
            writer.WriteAttributeString("Name", DataSetName)
            writer.WriteStartElement("Query")
            writer.WriteStartElement("DataSourceName")
            writer.WriteString(DataSourceName)
            writer.WriteEndElement()
            writer.WriteStartElement("CommandText")
            writer.WriteString("/* Local Query */")
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteStartElement("Fields")
            ' One Field per column. The column name is used both as the field name and as its data
            ' field.
            For I As Integer = 0 To rs.FieldCount() - 1
                writer.WriteStartElement("Field")
                writer.WriteAttributeString("Name", rs.FieldName(I).ToString)
                writer.WriteStartElement("DataField")
                writer.WriteString(rs.FieldName(I).ToString)
                writer.WriteEndElement()
                writer.WriteStartElement("rd:TypeName")
                writer.WriteString(rs.fields(I).GetType().ToString)
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement("rd:DataSetInfo")
            writer.WriteStartElement("rd:DataSetName")
            ' rd:DataSetName receives the data source name, not the dataset name passed in.
            writer.WriteString(DataSourceName)
            writer.WriteEndElement()
            writer.WriteStartElement("rd:SchemaPath")
            writer.WriteString(DataSetPath)
            writer.WriteEndElement()
            writer.WriteStartElement("rd:TableName")
            writer.WriteString(TableName)
            writer.WriteEndElement()
            writer.WriteStartElement("rd:TableAdapterFillMethod")
            writer.WriteString("Fill")
            writer.WriteEndElement()
            writer.WriteStartElement("rd:TableAdapterGetDataMethod")
            writer.WriteString("GetData")
            writer.WriteEndElement()
            writer.WriteStartElement("rd:TableAdapterName")
            writer.WriteString(TableAdapter)
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the tablix's column and row hierarchies. One column member is written for each field
    ''' whose txtFields box lies on the first row. The row side is a static header member followed
    ''' by a Details group with one member per detail row.
    ''' </summary>
    Private Sub CreateHierarchy(ByVal rs As sqlControl, ByVal writer As XmlTextWriter, ByVal ItemTopRow1 As Double, ByVal RowVisibleCondition1 As String, ByVal ItemTopRow2 As Double, ByVal RowVisibleCondition2 As String)
        Try
            Dim fc As Integer = rs.FieldCount()
            Dim ctrl As clsReportControls
            writer.WriteStartElement("TablixColumnHierarchy")
            writer.WriteStartElement("TablixMembers")
            For I As Integer = 0 To fc - 1
                For J As Integer = 0 To mrptControls.Count - 1
                    ctrl = mrptControls(J)
                    If ctrl.Ctrl.Visible Then
                        If ctrl.Section = clsReportControls.Sections.Body Then
                            ' A field's box is recognised by the name txtFields plus the column
                            ' name and by its scaled top matching the first row's top.
                            If ctrl.Ctrl.Name = "txtFields" & rs.FieldName(I).ToString And ItemTopRow1 = (ctrl.Ctrl.Top * 3) / 4 Then
                                writer.WriteStartElement("TablixMember")
                                writer.WriteEndElement()
                            End If
                        End If
                    End If
                Next J
            Next I
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("TablixRowHierarchy")
            writer.WriteStartElement("TablixMembers")


            ' Static header member, kept with the details that follow and repeated on each new
            ' page.
            writer.WriteStartElement("TablixMember")
            writer.WriteStartElement("KeepWithGroup")
            writer.WriteString("After")
            writer.WriteEndElement()

            writer.WriteStartElement("RepeatOnNewPage")
            writer.WriteString("true")
            writer.WriteEndElement()
            writer.WriteEndElement()

            ' A group with no group expressions is the details group, giving one instance per
            ' dataset row.
            writer.WriteStartElement("TablixMember")
            writer.WriteStartElement("Group")
            writer.WriteAttributeString("Name", "Details")
            writer.WriteEndElement()

            writer.WriteStartElement("TablixMembers")
            If ItemTopRow1 >= 0 Then
                writer.WriteStartElement("TablixMember")
                writer.WriteEndElement()

            End If

            ' Second-row member. When a condition was built, its Hidden expression hides the row
            ' for records whose second-row fields are all empty or zero.
            If ItemTopRow2 > 0 Then
                writer.WriteStartElement("TablixMember")
                If RowVisibleCondition2 <> "" Then
                    writer.WriteStartElement("Visibility")
                    writer.WriteStartElement("Hidden")
                    writer.WriteString(RowVisibleCondition2)
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
                writer.WriteEndElement()
            End If

            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the order in which body field boxes enter the tablix. For each visible body item text
    ''' box not yet placed, it scans all visible txtFields boxes. Each unplaced box at or left of
    ''' the current candidate becomes the new candidate, and the final candidate is appended. Each
    ''' pass adds at most one box, and boxes further left are reached first.
    ''' </summary>
    Private Function ReorderItemList(ByVal rs As sqlControl) As List(Of clsReportControls)
        Dim rv As List(Of clsReportControls) = Nothing
        Dim TextBox As clsReportControls
        Try
            Dim fc As Integer = rs.FieldCount()
            Dim FieldName As String = ""
            TextBox = Nothing
            Dim ctrl2 As clsReportControls = Nothing
            Dim FieldTop As Double = 0


            If fc > 0 Then
                FieldTop = 0
                Dim blnFieldFound As Boolean = False
                Dim blnReprocessCurrentField As Boolean = False
                For J As Integer = 0 To mrptControls.Count - 1
                    ' Stepping J back makes the loop revisit the same entry on the next iteration
                    ' when a different box was chosen, so that entry is placed on a later pass.
                    If blnReprocessCurrentField Then J = J - 1
                    blnReprocessCurrentField = False
                    TextBox = mrptControls(J)
                    blnFieldFound = False
                    If TextBox.Ctrl.Visible And TextBox.Section = clsReportControls.Sections.Body And TypeOf TextBox.Ctrl Is ReportItemTextBoxDCS Then
                        ctrl2 = Nothing
                        If Not rv Is Nothing Then
                            ' An entry already in rv is skipped, and the scan below runs only for
                            ' unplaced entries.
                            ctrl2 = rv.Find(Function(x) x.Ctrl.Name = TextBox.Ctrl.Name)
                        End If
                        If ctrl2 Is Nothing Then

                            For Each ctrl In mrptControls
                                If ctrl.Ctrl.Visible And ctrl.Section = clsReportControls.Sections.Body And Left(ctrl.Ctrl.Name, 9) = "txtFields" Then
                                    ' Comparing against TextBox, which is reassigned inside the
                                    ' loop, moves the candidate leftwards as the scan goes on.
                                    If TextBox.Ctrl.Left >= ctrl.Ctrl.Left Then
                                        ctrl2 = Nothing
                                        If Not rv Is Nothing Then ctrl2 = rv.Find(Function(x) x.Ctrl.Name = ctrl.Ctrl.Name)
                                        If ctrl2 Is Nothing Then
                                            If Not TextBox Is ctrl Then blnReprocessCurrentField = True
                                            TextBox = ctrl
                                            blnFieldFound = True
                                        End If
                                    End If

                                End If
                            Next
                        End If
                    End If
                    If blnFieldFound = True Then
                        If rv Is Nothing Then rv = New List(Of clsReportControls)
                        rv.Add(TextBox)
                    End If
                Next
            End If
            ' Returns Nothing when the dataset has no columns or when no box qualified.
            Return rv
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return rv
        End Try
    End Function
    ''' <summary>
    ''' Writes one TablixColumn for each visible body txtFields control in row order, with its width
    ''' scaled by three quarters. For example, a box 120 wide gives 90pt. The TablixColumns element
    ''' is written even when it is empty.
    ''' </summary>
    Private Sub CreateTablixColumns(ByVal rs As sqlControl, ByVal writer As XmlTextWriter, ByVal ctrls As List(Of clsReportControls))
        Try
            Dim fc As Integer = rs.FieldCount()
            Dim FieldName As String = ""
            writer.WriteStartElement("TablixColumns")
            If fc > 0 Then

                Dim ctrl As clsReportControls
                For I As Integer = 0 To ctrls.Count - 1

                    ctrl = ctrls(I)
                    If ctrl.Ctrl.Visible Then
                        If ctrl.Section = clsReportControls.Sections.Body Then
                            If Left(ctrl.Ctrl.Name, 9) = "txtFields" Then
                                FieldName = (ctrl.Ctrl.Width * 3) / 4 & "pt"
                                writer.WriteStartElement("TablixColumn")
                                writer.WriteStartElement("Width")
                                writer.WriteString(FieldName)
                                writer.WriteEndElement()
                                writer.WriteEndElement()
                            End If
                        End If
                    End If
                Next I
            End If
            writer.WriteEndElement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the header row with one cell for each visible body control named txtFields plus a
    ''' dataset column, showing the control's design text as the caption. Caption size, bold flag
    ''' and item borders come from tblReportXML for the current report and voucher type.
    ''' </summary>
    Private Sub CreateTablixHeaders(ByVal rs As sqlControl, ByVal writer As XmlTextWriter, ByVal ctrls As List(Of clsReportControls), ByVal index As String)
        Try
            Dim fc As Integer = rs.FieldCount()
            Dim Fixedc As Integer = 2
            If fc > 0 Then
                Dim ctrl As clsReportControls
                writer.WriteStartElement("TablixRow")

                Dim SectionTop As Double
                Dim SectionHeight As Double
                Dim SectionLeft As Double

                GetSectionSize(clsReportControls.Sections.Body, SectionTop, SectionHeight, SectionLeft)
                writer.WriteStartElement("Height")
                ' Row height is half of body height plus caption size plus 2, for example (40 + 10
                ' + 2) / 2 gives 26pt.
                writer.WriteString((SectionHeight + mItemCaptionSize + 2) / 2 & "pt")
                writer.WriteEndElement()

                writer.WriteStartElement("TablixCells")


                Dim HeaderCaptionSize As String = "10"
                Dim blnlblHeaderCaptionBold As String = "true"
                Dim rsImage As New sqlControl
                Dim blnItemLeftBorder As Boolean
                Dim blnItemRightBorder As Boolean
                Dim blnItemTopBorder As Boolean
                Dim blnItemBottomBorder As Boolean


                ' Same key as the page setup lookup, with quotes doubled the same way.
                rsImage.Open("Select ItemCaptionSize,ItemCaptionBold,blnItemLeftBorder,blnItemRightBorder,blnItemTopBorder,blnItemBottomBorder From tblReportXML Where ReportName='" & Replace(mReportName, "'", "''") & "' and vchtypeid=" & mVchtypeID)
                If Not rsImage.eof() Then
                    HeaderCaptionSize = Val(rsImage("ItemCaptionSize"))
                    ' Only the exact text True makes captions bold. SetVariables turns True into
                    ' Bold and False into Normal.
                    If rsImage("ItemCaptionBold") = "True" Then
                        blnlblHeaderCaptionBold = "True"
                    Else
                        blnlblHeaderCaptionBold = "False"
                    End If
                    blnItemLeftBorder = rsImage("blnItemLeftBorder")
                    blnItemRightBorder = rsImage("blnItemRightBorder")
                    blnItemTopBorder = rsImage("blnItemTopBorder")
                    blnItemBottomBorder = rsImage("blnItemBottomBorder")

                End If
                ' A missing or zero caption size falls back to 10, which is written as 10pt.
                If HeaderCaptionSize = "" Or Val(HeaderCaptionSize) = 0 Then
                    HeaderCaptionSize = "10"
                End If

                For I As Integer = 0 To ctrls.Count - 1
                    ctrl = ctrls(I)
                    If ctrl.Section = clsReportControls.Sections.Body And ctrl.Ctrl.Visible Then
                        For J As Integer = 0 To fc - 1
                            If ctrl.Ctrl.Name = "txtFields" & rs.FieldName(J).ToString Then
                                writer.WriteStartElement("TablixCell")
                                writer.WriteStartElement("CellContents")

                                ' Header cell names add 0 and the row index to the control name,
                                ' for example txtFieldsQty01, so they differ from the detail
                                ' cells.
                                Dim db As New RDLCTextBox(writer, ctrl.Section, ctrl.Ctrl.Name & "0" & index, ctrl.Ctrl.Text, (ctrl.SectionTop + ctrl.Ctrl.Top * 0.75) & "pt", ((ctrl.SectionLeft + (ctrl.Ctrl.Left * 3) / 4) & "pt"), (ctrl.Ctrl.Width * 3) / 4 & "pt", (ctrl.Ctrl.Height * 3) / 4 & "pt", ctrl.Ctrl.Font.Name.ToString, HeaderCaptionSize & "pt", blnlblHeaderCaptionBold, "Black", _
                                ctrl.Ctrl.Font.Italic.ToString, ctrl.Ctrl.Font.Underline.ToString, "", DirectCast(ctrl.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "Black", "", blnItemLeftBorder, blnItemRightBorder, blnItemTopBorder, blnItemBottomBorder, "White", False, False, False)


                                writer.WriteEndElement()
                                writer.WriteEndElement()
                            End If
                        Next J
                    End If
                Next I
                writer.WriteEndElement()
                writer.WriteEndElement()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Writes one detail row whose cells show =Fields!Column.Value for each matching field box, or
    ''' an empty dummy cell for controls with no name. It returns an IIf expression that is true
    ''' when every field in the row is empty or zero, or an empty string when there are none.
    ''' </summary>
    Private Function CreateTablixRows(ByVal rs As sqlControl, ByVal writer As XmlTextWriter, ByVal ctrls As List(Of clsReportControls), ByVal ItemTop1 As Double, ByVal ItemTop2 As Double, ByVal index As Integer) As String
        Try
            Dim fc As Integer = rs.FieldCount()

            Dim Fixedc As Integer = 2
            Dim dummyIndex As Integer = 1
            Dim RowVisibleCondition As String = ""
            Dim SectionTop As Double
            Dim SectionHeight As Double
            Dim SectionLeft As Double

            GetSectionSize(clsReportControls.Sections.Body, SectionTop, SectionHeight, SectionLeft)
            If fc > 0 Then
                writer.WriteStartElement("TablixRow")
                writer.WriteStartElement("Height")
                writer.WriteString((SectionHeight + mItemCaptionSize + 2) / 2 & "pt")
                writer.WriteEndElement()
                writer.WriteStartElement("TablixCells")
                Dim ctrl As clsReportControls
                For I As Integer = 0 To ctrls.Count - 1
                    ctrl = ctrls(I)
                    ' An empty control name marks a padding entry and takes the dummy-cell branch
                    ' below.
                    If ctrl.Ctrl.Name <> "" Then
                        If ctrl.Section = clsReportControls.Sections.Body And ctrl.Ctrl.Visible Then
                            For J As Integer = 0 To fc - 1
                                If ctrl.Ctrl.Name = "txtFields" & rs.FieldName(J).ToString Then
                                    writer.WriteStartElement("TablixCell")
                                    writer.WriteStartElement("CellContents")

                                    ' Cell names use 1_ plus the row index, for example
                                    ' txtFieldsQty1_2, so the two detail rows never share a name.
                                    Dim db As New RDLCTextBox(writer, ctrl.Section, ctrl.Ctrl.Name & "1_" & index.ToString, "=Fields!" & rs.FieldName(J).ToString & ".Value", (ctrl.SectionTop + ctrl.Ctrl.Top * 0.75) & "pt", (ctrl.SectionLeft + (ctrl.Ctrl.Left * 3) / 4) & "pt", (ctrl.Ctrl.Width * 3) / 4 & "pt", (ctrl.Ctrl.Height * 3) / 4 & "pt", ctrl.Ctrl.Font.Name.ToString, ctrl.Ctrl.Font.Size & "pt", ctrl.Ctrl.Font.Bold.ToString, "Black", _
                                    ctrl.Ctrl.Font.Italic.ToString, ctrl.Ctrl.Font.Underline.ToString, "", DirectCast(ctrl.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "Black", "", DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).LeftBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).RightBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).TopBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).BottomBorder, "White", False, False, False)

                                    ' String columns test for an empty string and all others for
                                    ' zero, joined with AND. For example, Name and Qty give
                                    ' (Fields!Name.Value="") AND (Fields!Qty.Value=0).
                                    If RowVisibleCondition <> "" Then RowVisibleCondition = RowVisibleCondition & " AND "
                                    If rs.sqlDT.Columns(J).DataType.Name.ToString = "String" Then
                                        RowVisibleCondition = RowVisibleCondition & "(Fields!" & rs.FieldName(J).ToString & ".Value="""")"
                                    Else
                                        RowVisibleCondition = RowVisibleCondition & "(Fields!" & rs.FieldName(J).ToString & ".Value=0)"
                                    End If
                                    writer.WriteEndElement()
                                    writer.WriteEndElement()
                                End If
                            Next J
                        End If
                    Else
                        writer.WriteStartElement("TablixCell")
                        writer.WriteStartElement("CellContents")

                        ' Dummy cells are named from the control name, txtDummy, a running counter
                        ' and the row index, for example txtDummy1_2 when the control name is
                        ' empty.
                        Dim db As New RDLCTextBox(writer, ctrl.Section, ctrl.Ctrl.Name & "txtDummy" & dummyIndex.ToString & "_" & index.ToString, "", (ctrl.SectionTop + ctrl.Ctrl.Top * 0.75) & "pt", (ctrl.SectionLeft + (ctrl.Ctrl.Left * 3) / 4) & "pt", (ctrl.Ctrl.Width * 3) / 4 & "pt", (ctrl.Ctrl.Height * 3) / 4 & "pt", ctrl.Ctrl.Font.Name.ToString, ctrl.Ctrl.Font.Size & "pt", ctrl.Ctrl.Font.Bold.ToString, "Black", _
                        ctrl.Ctrl.Font.Italic.ToString, ctrl.Ctrl.Font.Underline.ToString, "", DirectCast(ctrl.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "Black", "", DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).LeftBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).RightBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).TopBorder, DirectCast(ctrl.Ctrl, ReportItemTextBoxDCS).BottomBorder, "White", False, False, False)

                        dummyIndex = dummyIndex + 1

                        writer.WriteEndElement()
                        writer.WriteEndElement()
                    End If

                Next I

                writer.WriteEndElement()

                writer.WriteEndElement()

            End If
            ' Wraps the combined test as =IIf(condition, True, False) for use as a Hidden value.
            If RowVisibleCondition <> "" Then RowVisibleCondition = "=IIf(" & RowVisibleCondition & ", True, False)"
            Return RowVisibleCondition
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Copies the section top, height and left from the first non-panel control in the given
    ''' section. If none is found, the ByRef arguments keep whatever they held.
    ''' </summary>
    Private Sub GetSectionSize(ByVal Section As clsReportControls.Sections, ByRef SectionTop As Double, ByRef SectionHeight As Double, ByRef SectionLeft As Double)
        Try
            Dim CT As clsReportControls
            For A As Integer = 0 To mrptControls.Count - 1
                CT = mrptControls(A)
                If Not TypeOf CT.Ctrl Is ReportPanelDCS And Not TypeOf CT.Ctrl Is Panel Then
                    If CT.Section = Section Then

                        SectionTop = CT.SectionTop
                        SectionHeight = CT.SectionHeight
                        SectionLeft = CT.SectionLeft

                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the lowest scaled bottom edge among the body's non-panel controls and reports that
    ''' control's scaled top and height. For example, a top of 40 and a height of 20 give 30 + 15 =
    ''' 45.
    ''' </summary>
    Private Function FindAddTopForBodyItems(Optional ByRef ControlHeight As Double = 0, Optional ByRef ControlTop As Double = 0) As Double
        Try
            Dim CT As clsReportControls
            Dim MaxHeight As Double = 0
            For A As Integer = 0 To mrptControls.Count - 1
                CT = mrptControls(A)
                If CT.Section = clsReportControls.Sections.Body Then
                    If Not TypeOf CT.Ctrl Is ReportPanelDCS And Not TypeOf CT.Ctrl Is Panel Then

                        If MaxHeight < ((CT.Ctrl.Top * 3) / 4 + (CT.Ctrl.Height * 3) / 4) Then
                            MaxHeight = (CT.Ctrl.Top * 3) / 4 + (CT.Ctrl.Height * 3) / 4
                            ControlTop = (CT.Ctrl.Top * 3) / 4
                            ControlHeight = (CT.Ctrl.Height * 3) / 4
                        End If
                    End If
                End If
            Next
            Return MaxHeight
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Writes the free-standing items of one section. Only visible text boxes are written, each
    ''' through RDLCTextBox, with the box, image and barcode flags taken from the control. When
    ''' blnAddReportItemTag is set, the items are wrapped in a ReportItems element.
    ''' </summary>
    Private Sub CreateReportTextBox(ByVal writer As XmlTextWriter, ByVal Section As clsReportControls.Sections, Optional ByVal blnAddReportItemTag As Boolean = False, Optional ByVal blnFindTopPositionForFooterItems As Boolean = True)
        Try
            Dim CT As clsReportControls
            Dim blnReportItemTagAdded As Boolean = False
            Dim ControlHeight As Double
            Dim ControlTop As Double
            If blnFindTopPositionForFooterItems Then FindAddTopForBodyItems(ControlHeight, ControlTop)
            For A As Integer = 0 To mrptControls.Count - 1
                CT = mrptControls(A)
                If CT.Section = Section Then
                    Select Case Section
                        Case clsReportControls.Sections.Body, clsReportControls.Sections.PageHeader
                            ' For the body and page header, the wrapper opens on the first control
                            ' of the section even if that control is invisible.
                            If blnReportItemTagAdded = False And blnAddReportItemTag Then
                                writer.WriteStartElement("ReportItems")
                                blnReportItemTagAdded = True
                            End If

                            If CT.Ctrl.Visible Then
                                If TypeOf CT.Ctrl Is ReportItemTextBoxDCS Or TypeOf CT.Ctrl Is ReportTextBoxDCS Then
                                    Dim db As New RDLCTextBox(writer, Section, CT.Ctrl.Name, CT.Ctrl.Text, (CT.SectionTop + (CT.Ctrl.Top * 3) / 4) & "pt", (CT.SectionLeft + (CT.Ctrl.Left * 3) / 4) & "pt", (CT.Ctrl.Width * 3) / 4 & "pt", (CT.Ctrl.Height * 3) / 4 & "pt", CT.Ctrl.Font.Name.ToString, CT.Ctrl.Font.Size & "pt", CT.Ctrl.Font.Bold.ToString, "Black", CT.Ctrl.Font.Italic.ToString, CT.Ctrl.Font.Underline.ToString, "", DirectCast(CT.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "", "", DirectCast(CT.Ctrl, ReportTextBoxDCS).LeftBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).RightBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).TopBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).BottomBorder, "White", DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBox, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsImage, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBarcode)
                                End If

                            End If

                        Case clsReportControls.Sections.PageFooter
                            If CT.Ctrl.Visible Then
                                ' For the footer, the wrapper opens only on the first visible
                                ' control.
                                If blnReportItemTagAdded = False And blnAddReportItemTag Then
                                    writer.WriteStartElement("ReportItems")
                                    blnReportItemTagAdded = True
                                End If
                                If TypeOf CT.Ctrl Is ReportItemTextBoxDCS Or TypeOf CT.Ctrl Is ReportTextBoxDCS Then
                                    ' With no paper height, footer items are placed in the body at
                                    ' their section top plus their own top. With a paper height
                                    ' they sit in the PageFooter, so only their own top is used.
                                    If mPaperHeight = 0 Then
                                        Dim db As New RDLCTextBox(writer, Section, CT.Ctrl.Name, CT.Ctrl.Text, (CT.SectionTop + (CT.Ctrl.Top * 3) / 4) & "pt", (CT.SectionLeft + (CT.Ctrl.Left * 3) / 4) & "pt", (CT.Ctrl.Width * 3) / 4 & "pt", (CT.Ctrl.Height * 3) / 4 & "pt", CT.Ctrl.Font.Name.ToString, CT.Ctrl.Font.Size & "pt", CT.Ctrl.Font.Bold.ToString, "Black", CT.Ctrl.Font.Italic.ToString, CT.Ctrl.Font.Underline.ToString, "", DirectCast(CT.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "", "", DirectCast(CT.Ctrl, ReportTextBoxDCS).LeftBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).RightBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).TopBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).BottomBorder, "White", DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBox, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsImage, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBarcode)
                                    Else
                                        Dim db As New RDLCTextBox(writer, Section, CT.Ctrl.Name, CT.Ctrl.Text, ((CT.Ctrl.Top * 3) / 4) & "pt", ((CT.SectionLeft + (CT.Ctrl.Left * 3) / 4) & "pt"), (CT.Ctrl.Width * 3) / 4 & "pt", (CT.Ctrl.Height * 3) / 4 & "pt", CT.Ctrl.Font.Name.ToString, CT.Ctrl.Font.Size & "pt", CT.Ctrl.Font.Bold.ToString, "Black", CT.Ctrl.Font.Italic.ToString, CT.Ctrl.Font.Underline.ToString, "", DirectCast(CT.Ctrl, System.Windows.Forms.TextBox).TextAlign.ToString, "", "", DirectCast(CT.Ctrl, ReportTextBoxDCS).LeftBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).RightBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).TopBorder, DirectCast(CT.Ctrl, ReportTextBoxDCS).BottomBorder, "White", DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBox, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsImage, DirectCast(CT.Ctrl, ReportTextBoxDCS).IsBarcode)
                                    End If

                                End If
                            End If
                    End Select


                End If
            Next
            ' Closes ReportItems only if this call opened it.
            If blnReportItemTagAdded = True And blnAddReportItemTag Then
                writer.WriteEndElement()
            End If
            Exit Sub
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
