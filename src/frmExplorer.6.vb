' Code-behind for the explorer form: it fills the recently-used window list from a per-company
' text file, draws dashboard charts from sales queries, shows tooltips, and loads licence and AMC
' details from the startup database. The file's lines are read newest-first into lsvOPenedWindows,
' and each list item carries the values needed to reopen the window. GraphGenerated takes any
' chart-like object late-bound and rebuilds its single series and title on every call. Many
' controls forward their mouse-up events to the one lblName_MouseUp handler.
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel
Imports BSDateLibrary
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Drawing.Point
Imports System.IO.Path
Imports System.IO.Directory
Imports System.IO.File

Imports System.Security.Cryptography

Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the recent-window list from the text file named after the company code under
    ''' Resources. Each line has fields separated by "&lt;|&gt;": form name, document index, window
    ''' number, window heading and transaction number.
    ''' </summary>
    Sub FillRecent()
        On Error GoTo L0
        Dim StrFleConent As String
        Dim Filecontent() As String
        Dim data() As String

        Dim i As Long
        Dim j As String
        Dim FormName As String
        Dim TranID As Long
        Dim FrmDocIndex As Long
        Dim TransNo As String
        Dim frmType As String
        Dim DocType As String
        Dim WinNo As String
        Dim WinHead As String

        Dim Formname1(20) As String
        Dim Frmid(20) As String
        Dim DocIndex(20) As String
        Dim TransNo1(20) As String
        Dim TransTypes(20) As String
        Dim Frmtype1(20) As String
        Dim Windno(20) As String
        Dim WinText(20) As String

        Dim ClsFle As New ClsFileOperation
        ' A missing file is created empty. Dispose releases the handle before the read below.
        If Not File.Exists(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt") Then
            File.Create(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt").Dispose()

        End If
        StrFleConent = ClsFle.FileOperation(Application.StartupPath & "\Resources\" & DCSApp.CompanyCode & "MRuLIst.txt", True, "", False)
        ' Lines are split on vbCr only, so a stray vbLf stays at the start of each following line.
        ' Each field therefore has both characters stripped below.
        Filecontent = Split(StrFleConent, vbCr)

        StrFleConent = ""
        With lsvOPenedWindows
            lsvOPenedWindows.Items.Clear()

            lsvOPenedWindows.View = View.SmallIcon
            Dim StrKeys As String = ""
            ' Walks backwards from the last line to index 1, so the lines written last are shown
            ' first. Index 0, the first line, is never read.
            For i = UBound(Filecontent) To 1 Step -1
                data = Split(Filecontent(i), "<|>")
                ' A line with no separator has UBound 0 and is skipped. A line with two to four
                ' fields passes this test but fails on the missing index, and the handler at L0
                ' reports it and resumes at the next statement.
                If UBound(data) > 0 Then
                    FormName = Strings.Replace(Strings.Replace(data(0), vbLf, ""), vbCr, "")
                    FrmDocIndex = CLng(Strings.Replace(Strings.Replace(data(1), vbLf, ""), vbCr, ""))
                    ' WinNo is a String, so the CLng result is turned back into text. A
                    ' non-numeric value raises an error here.
                    WinNo = CLng(Strings.Replace(Strings.Replace(data(2), vbLf, ""), vbCr, ""))
                    WinHead = Strings.Replace(Strings.Replace(data(3), vbLf, ""), vbCr, "")
                    ' Val keeps only the leading number, so "0012" is stored as "12" and "abc" as
                    ' "0".
                    TransNo = Val(Strings.Replace(Strings.Replace(data(4), vbLf, ""), vbCr, ""))
                    ' A "NEW" window is labelled by form name alone. Otherwise the transaction
                    ' number is appended, e.g. form "Sales" with number 12 gives "Sales12".
                    Dim TrnText As String = If(WinHead = "NEW", FormName, FormName & TransNo.ToString())

                    ' A line is skipped when ";" plus its form name already appears anywhere in
                    ' StrKeys, which holds the labels added so far. Because this is a substring
                    ' test, "Sales" matches a stored "Sales12".
                    If InStr(StrKeys, ";" & FormName) = 0 Then

                        ' Image index 0 marks a new window and index 1 an existing transaction.
                        ' The form name is also the item key.
                        If WinHead = "NEW" Then
                            .Items.Add(TrnText, FormName, 0)
                        Else
                            .Items.Add(TrnText, FormName, 1)
                        End If
                        StrKeys = StrKeys & ";" & (TrnText)
                        ' The sub-items go in a fixed order after the label: heading, document
                        ' index, window number, transaction number.
                        .Items(.Items.Count - 1).SubItems.Add(WinHead)
                        .Items(.Items.Count - 1).SubItems.Add(FrmDocIndex.ToString)
                        .Items(.Items.Count - 1).SubItems.Add(WinNo.ToString)
                        .Items(.Items.Count - 1).SubItems.Add(TransNo.ToString)

                        ' Stops once more than 20 items exist, so the list holds at most 21
                        ' entries.
                        If .Items.Count > 20 Then Exit Sub

                    End If

                End If
            Next
        End With

        Exit Sub
L0:
        ' Shows the error and continues with the statement after the one that failed, so one bad
        ' line does not stop the rest.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Resume Next
    End Sub
    Private Sub lblName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblName.Click

    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub
    ''' <summary>
    ''' The mouse-up handlers from here on all forward to lblName_MouseUp, so the panels, grid,
    ''' buttons and search box share one mouse-up behaviour.
    ''' </summary>
    Private Sub TableLayoutPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel1.MouseUp
        lblName_MouseUp(sender, e)

    End Sub
    Private Sub TableLayoutPanel2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        lblName_MouseUp(sender, e)
    End Sub
    Private Sub TableLayoutPanelDCS1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tlpExplorermenu.MouseUp
        lblName_MouseUp(sender, e)
    End Sub

    Private Sub TableLayoutPanelDCS2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       TableLayoutPanelDCS2.MouseUp
        lblName_MouseUp(sender, e)
    End Sub
    Private Sub PanelDCS1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        lblName_MouseUp(sender, e)
    End Sub

    Private Sub Panel3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        lblName_MouseUp(sender, e)
    End Sub

    Private Sub panelshockwave_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        lblName_MouseUp(sender, e)
    End Sub


    Private Sub DGVExplorer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVExplorer.MouseUp
        lblName_MouseUp(sender, e)
    End Sub

    Private Sub btnNew_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNew.MouseUp
        lblName_MouseUp(sender, e)

    End Sub
    Private Sub btnShowtrans_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnShowtrans.MouseUp
        lblName_MouseUp(sender, e)


    End Sub
    Private Sub lblName_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblName.MouseUp

    End Sub
    ''' <summary>
    ''' Opens the online connection only when a network connection is reported. IsWebConnected is
    ''' set only on that path, so without a network the sync runs only if an earlier call left it
    ''' True.
    ''' </summary>
    Private Sub lblCDKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCDKey.Click
        Try
            If IsConnectionAvailable() = True Then
                IsWebConnected = OpenOnlineConnection(myOnlinecn, "Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD")
            End If
            If IsWebConnected = True Then
                SynchSoftwareDetails(True, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub lblCDKey_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCDKey.MouseUp
        lblName_MouseUp(sender, e)
    End Sub

    Private Sub btnEdit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.MouseHover
        ToolTip1.SetToolTip(btnEdit, "Edit The WIndow")

    End Sub
    Private Sub btnEdit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEdit.MouseUp
        lblName_MouseUp(sender, e)

    End Sub

    Private Sub txtSearch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSearch.MouseUp
        lblName_MouseUp(sender, e)
    End Sub
    Private Sub btnSearch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSearch.MouseUp
        lblName_MouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Gr is used late-bound as a charting control. StrSqlQryType chooses the query and its X and Y
    ''' columns, and StrChartType names the series chart type.
    ''' </summary>
    Public Sub GraphGenerated(ByVal Gr As Object, ByVal StrSqlQryType As String, ByVal StrChartType As String)
        Dim SQLQry As String
        Dim xvalue As String
        Dim DafValue As String
        Dim Yvalue As String

        Try
            ' The labels must match exactly, including the double space in the category label. An
            ' unmatched label leaves SQLQry as Nothing, which VB treats as equal to "", so nothing
            ' is drawn, the same as "None".
            If StrSqlQryType = "None" Then
                SQLQry = ""
                xvalue = ""
                DafValue = ""
                Yvalue = ""
            ElseIf StrSqlQryType = "Daily Sales" Then
                SQLQry = "select invno ,  BillAmt from tblsales where Cancelled = 0 " & _
                        " and Invdate= '" & Format(DCSApp.AppDate, "dd-MMM-yyyy") & "'"
                xvalue = "invno"
                DafValue = "BillAmt"
                Yvalue = "BillAmt"
            ElseIf StrSqlQryType = "User Sales" Then
                SQLQry = "select UserName , Sum(Billamt) as BillAmt from tblsales inner join tbluserMaster  on tbluserMaster.UserId = Tblsales.UserId " & _
                        " where Cancelled = 0 " & _
                        " and Invdate  = '" & Format(DCSApp.AppDate, "dd-MMM-yyyy") & "' group by USERNAME"
                xvalue = "UserName"
                DafValue = "BillAmt"
                Yvalue = "BillAmt"

            ElseIf StrSqlQryType = "MOP Wise" Then
                SQLQry = "select MOP , Sum(Billamt) as BillAmt from tblsales  " & _
                        " where Cancelled = 0 " & _
                        " and Invdate  = '" & Format(DCSApp.AppDate, "dd-MMM-yyyy") & "' Group by MOP"
                xvalue = "MOP"
                DafValue = "BillAmt"
                Yvalue = "BillAmt"
            ElseIf StrSqlQryType = "Top 10  Category Sales" Then
                SQLQry = "select category , sum(InetAmount) as InetAmount from tblsales inner Join tblsalesItem  on tblsalesItem.Invid =tblsales.Invid" & _
                        " inner Join tblitemmaster on tblitemmaster.ItemId = tblsalesItem.ItemId  " & _
                        " inner join tblCategories  on tblCategories.CategoryId = TblItemmaster.CategoryId " & _
                        " where Cancelled = 0  " & _
                        " and Invdate  = '" & Format(DCSApp.AppDate, "dd-MMM-yyyy") & "' group by category  "
                xvalue = "category"
                DafValue = "InetAmount"
                Yvalue = "InetAmount"
            End If
            If SQLQry = "" Then

            Else

                Dim dt As New sqlControl
                dt.Open(SQLQry)
                Gr.DataSource = dt.sqlDT
                Gr.DataBind()
                Gr.BackColor = My.Settings.MyBGColor
                ' Removes an existing series and title only when there is exactly one, so repeated
                ' calls on the same chart replace them instead of adding more.
                If Gr.series.count = 1 Then Gr.series.removeAt(0)
                If Gr.Titles.count = 1 Then Gr.Titles.removeAt(0)

                ' The series is named after the Y column, so later lookups use Yvalue as the key.
                Gr.series.add(Yvalue)
                Gr.Series(Yvalue).XValueMember = xvalue
                ' The X type depends on whether the column name contains DATE or TIME. None of the
                ' X columns above does, so each of these queries gets String, e.g. "invno".
                If InStr(1, UCase(xvalue), "DATE") > 0 Then
                    Gr.Series(Yvalue).XValueType = DataVisualization.Charting.ChartValueType.Date
                ElseIf InStr(1, UCase(xvalue), "TIME") > 0 Then
                    Gr.Series(Yvalue).XValueType = DataVisualization.Charting.ChartValueType.Time
                Else
                    Gr.Series(Yvalue).XValueType = DataVisualization.Charting.ChartValueType.String
                End If

                Gr.Series(Yvalue).YValueMembers = DafValue
                Gr.Series(Yvalue).YValueType = DataVisualization.Charting.ChartValueType.Int32

                Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor
                ' Parsing ignores case, so "pie" becomes SeriesChartType.Pie. An unknown name
                ' throws and is shown by the handler below.
                Gr.Series(Yvalue).ChartType = [Enum].Parse(GetType(DataVisualization.Charting.SeriesChartType), StrChartType, True)
                Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor
                Gr.Name = StrSqlQryType
                Gr.Titles.Add("Title1")
                Gr.Titles("Title1").text = StrSqlQryType

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub btnNew_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.MouseHover
        ToolTip1.Show("Open New Window", btnNew)
    End Sub

    Private Sub btnSearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("Intelo Search Assistant", btnSearch)
    End Sub
    Private Sub lsvOPenedWindows_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvOPenedWindows.MouseHover
        ToolTip1.Show("Recently Used Window List.You Can Double Click To Open The Window And Right Click To Get the Settings", lsvOPenedWindows)
    End Sub
    Private Sub btnShowtrans_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowtrans.MouseHover
        ToolTip1.Show("Home", btnShowtrans)
    End Sub
    ''' <summary>
    ''' Calls InitExplorer on the background worker's thread whenever this runs as a DoWork handler.
    ''' </summary>
    Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        InitExplorer()
    End Sub
    Private Sub frmExplorer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Invalidates the whole form so anything drawn to fit the client area is repainted at the
        ' new size.
        Invalidate()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("https://shop.example/estoretest/")
    End Sub

    Private Sub frmExplorer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Brings each open form to the front in collection order. Any exception is ignored.
            For intj As Integer = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms.Item(intj).Name <> "frmMDIParent" Or Application.OpenForms.Item(intj).Name <> Me.Name Or _
                Application.OpenForms.Item(intj).Name <> "" Or Application.OpenForms.Item(intj).Name <> "frmlogin" Then
                    Application.OpenForms.Item(intj).BringToFront()
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Opens the dashboard through LoadForm, passing empty, zero, False or minimum-date values
        ' for every other argument.
        LoadForm("DashBoard", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub lblSoftwareType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSoftwareType.Click

    End Sub

    Private Sub lblOutstanding_DoubleClick(sender As Object, e As EventArgs) Handles lblOutstanding.DoubleClick
        On Error Resume Next
    End Sub

    Private Sub lblCDKey_DoubleClick(sender As Object, e As EventArgs) Handles lblCDKey.DoubleClick
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Fills the AMC group with the expiry date and the available CD keys. Under On Error Resume
    ''' Next, any failing statement is skipped and the rest still runs.
    ''' </summary>
    Private Sub lblAMCTaken_DoubleClick(sender As Object, e As EventArgs) Handles lblAMCTaken.DoubleClick
        On Error Resume Next
        Dim dt As New sqlControl
        Dim AMCFrom As String = ""

        ' A NULL expiry becomes an empty string. If several rows come back, the loop leaves the
        ' last row's value in DCSApp.AMCENDDate.
        dt.Open(" Select  Isnull(AMCExpirydate,'') as   AMCExpirydate from DCSStartup.dbo.tblCompany where CompanyID=101")
        While dt.eof = False
            DCSApp.AMCENDDate = dt.fields("AMCExpirydate").ToString
            dt.MoveNext()
        End While
        AMCFrom = "Passed"
        GrpAMCDtls.Visible = True
        If cmbCDKeys.Items.Count > 0 Then
            cmbCDKeys.Items.Clear()
        End If
        Dim dtcdkey As New sqlControl
        ' On the server, the company's CD key is merged with every registered client key, and
        ' UNION removes duplicates. A client sees only its own key.
        If DCSApp.blnServer = True Then

            dtcdkey.Open("select distinct CDKEY,CDKEY from DCSStartup.dbo.[tblCompany] where CompanyID=101" & vbCrLf _
                         & "	  union " & vbCrLf _
                         & "	    select distinct CDKEY,CDKEY from DCSStartup.dbo.tblClientRegn ")
        Else
            ' Single quotes are doubled so the key stays one SQL literal, e.g. O'K becomes 'O''K'.
            dtcdkey.Open("Select distinct CDKEY from dcsstartup.dbo.tblClientRegn where cdkey = '" & Strings.Replace(DCSApp.CDKEY, "'", "''") & "' ")
        End If

        Do While dtcdkey.eof = False
            cmbCDKeys.AddItem(dtcdkey("CDKey"), 0, dtcdkey("CDKey"), -1)
            dtcdkey.MoveNext()
        Loop
        ' Selects the first key only when at least one was loaded, since setting index 0 on an
        ' empty list would fail.
        If cmbCDKeys.Items.Count > 0 Then
            cmbCDKeys.SelectedIndex = 0
        End If
    End Sub
End Class
