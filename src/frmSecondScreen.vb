' Rotates images in three picture boxes, each fed from its own folder, with the folders kept in
' per-user settings written by SaveSetting under the application's name. Load reads the three
' saved folders, falling back to the user's Pictures folder, then RefreshFolder rebuilds the three
' image lists, resets their indices and shows the current images. On each Timer1 tick, Advance
' steps all three indices forward together, each wrapping within its own list, and ShowCurrentFile
' loads the image at each index. Clicking a picture box pauses the timer, lets the user choose
' that box's folder, saves it, rescans all three folders and restarts the timer.
Imports System.IO
Public Class frmSecondScreen
    ''' <summary>
    ''' Image lists for PicOffers, picOffersOPen and picOffersClose in that order; each pairs with
    ''' the index field of matching suffix below and with MyPath, MyPath2 or MyPath3.
    ''' </summary>
    Dim files As List(Of FileInfo)
    Dim files4OpenCounter As List(Of FileInfo)
    Dim files4CloseCounter As List(Of FileInfo)
    Dim currentFileIndex As Integer
    Dim currentFileIndex4OPen As Integer
    Dim currentFileIndex4Close As Integer
    Dim MyPath As String = ""
    Dim MyPath2 As String = ""
    Dim MyPath3 As String = ""

    Private Sub frmSecondScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mT As New mdlMain.WindowStyles()
        mT.changewindowColor(Me, tlpBillSummary)
        DGVItem.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        lblClosed.Font = New Font(My.Settings.FontName, Convert.ToSingle(15), FontStyle.Bold)
        lblOpen.Font = New Font(My.Settings.FontName, Convert.ToSingle(15), FontStyle.Bold)
        lblCustomer.Font = New Font(My.Settings.FontName, Convert.ToSingle(15), FontStyle.Regular)
        lblBalance.Font = New Font(My.Settings.FontName, Convert.ToSingle(20), FontStyle.Bold)

        ' Each stored path falls back to the Pictures folder when its setting is missing or empty,
        ' so RefreshFolder is never handed an empty path from here.
        MyPath = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath1", "")
        If MyPath = "" Then
            MyPath = My.Computer.FileSystem.SpecialDirectories.MyPictures
        End If
        MyPath2 = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath2", "")
        If MyPath2 = "" Then
            MyPath2 = My.Computer.FileSystem.SpecialDirectories.MyPictures
        End If
        MyPath3 = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath3", "")
        If MyPath3 = "" Then
            MyPath3 = My.Computer.FileSystem.SpecialDirectories.MyPictures
        End If

        RefreshFolder(MyPath, MyPath2, MyPath3)

    End Sub
    Private Sub Advance(delta As Integer)

        Try
            If files.Count > 0 Then
                ' Adding Count before Mod keeps the result nonnegative for negative steps, since
                ' VB Mod keeps the dividend's sign: index 0, Count 3, delta -1 gives (0+3-1) Mod 3
                ' = 2, the last image; index 2, delta 1 gives 6 Mod 3 = 0.
                currentFileIndex = (currentFileIndex + files.Count + delta) Mod files.Count
            End If
            If files4OpenCounter.Count > 0 Then
                currentFileIndex4OPen = (currentFileIndex4OPen + files4OpenCounter.Count + delta) Mod files4OpenCounter.Count
            End If
            ' Returning here only skips the third list; the first two indices have already moved.
            If files4CloseCounter.Count = 0 Then
                Return
            End If
            currentFileIndex4Close = (currentFileIndex4Close + files4CloseCounter.Count + delta) Mod files4CloseCounter.Count
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lists only the files directly inside each folder, keeps the supported ones in the order
    ''' GetFiles returns them, and resets an index to 0 only when its list is nonempty, so an empty
    ''' list keeps the old index. Every caller passes all three paths, so choosing one folder also
    ''' rescans the other two. A missing folder makes GetFiles throw, which the click handlers turn
    ''' into a message box.
    ''' </summary>
    Private Sub RefreshFolder(ByRef path As String, ByRef path4open As String, ByRef path4close As String)
        Dim billingDirectory = New DirectoryInfo(path)
        files = billingDirectory.GetFiles().Where(Function(file) IsFileSupported(file)).[Select](Function(file) file).ToList()
        If files.Count > 0 Then
            currentFileIndex = 0
        End If


        Dim openDirectory = New DirectoryInfo(path4open)
        files4OpenCounter = openDirectory.GetFiles().Where(Function(file) IsFileSupported(file)).[Select](Function(file) file).ToList()
        If files4OpenCounter.Count > 0 Then
            currentFileIndex4OPen = 0
        End If

        Dim closeDirectory = New DirectoryInfo(path4close)
        files4CloseCounter = closeDirectory.GetFiles().Where(Function(file) IsFileSupported(file)).[Select](Function(file) file).ToList()
        If files4CloseCounter.Count > 0 Then
            currentFileIndex4Close = 0
        End If

        ShowCurrentFile()
    End Sub

    ''' <summary>
    ''' Each box loads inside its own Try, so a file that fails to load only writes to the debug
    ''' output and leaves that box on its previous image while the other boxes still update.
    ''' </summary>
    Private Sub ShowCurrentFile()
        If Not currentFileIndex = -1 Then
            Try
                PicOffers.Image = Image.FromFile(files(currentFileIndex).FullName)
            Catch exp As Exception
                Diagnostics.Debug.WriteLine(exp.ToString())
            End Try
        End If

        If Not currentFileIndex4OPen = -1 Then
            Try
                picOffersOPen.Image = Image.FromFile(files4OpenCounter(currentFileIndex4OPen).FullName)
            Catch exp As Exception
                Diagnostics.Debug.WriteLine(exp.ToString())
            End Try
        End If

        If Not currentFileIndex4Close = -1 Then
            Try
                picOffersClose.Image = Image.FromFile(files4CloseCounter(currentFileIndex4Close).FullName)
            Catch exp As Exception
                Diagnostics.Debug.WriteLine(exp.ToString())
            End Try
        End If

    End Sub

    Private Function IsFileSupported(ByRef file As FileInfo) As Boolean
        ' Exact, case-sensitive match on the extension with its dot, so photo.JPG or photo.jpeg is
        ' left out.
        Return file.Extension = ".jpg" Or file.Extension = ".png"
    End Function

    ''' <summary>
    ''' Advance runs before ShowCurrentFile, so the first tick after a refresh moves each slideshow
    ''' from index 0 to index 1, or keeps it at 0 when its list holds one image.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Advance(1)
        ShowCurrentFile()
    End Sub

    ''' <summary>
    ''' The timer is disabled while the modal folder dialog is open, so no tick changes images
    ''' meanwhile. The path is reread from settings so the dialog opens at the last saved folder; on
    ''' Cancel that same path is saved again and the lists are still rebuilt.
    ''' </summary>
    Private Sub PicOffers_Click(sender As Object, e As EventArgs) Handles PicOffers.Click
        Try
            Timer1.Enabled = False
            Dim fsd As New FolderBrowserDialog
            fsd.ShowNewFolderButton = True
            MyPath = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath1", "")
            If MyPath = "" Then
                MyPath = My.Computer.FileSystem.SpecialDirectories.MyPictures
            End If
            fsd.RootFolder = Environment.SpecialFolder.MyComputer
            fsd.SelectedPath = MyPath
            If fsd.ShowDialog() = DialogResult.OK Then
                MyPath = fsd.SelectedPath
            End If
            SaveSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath1", MyPath)
            RefreshFolder(MyPath, MyPath2, MyPath3)
            Timer1.Enabled = True
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as PicOffers_Click, but for the close-counter box and the SecondScreenSlidePath3
    ''' setting.
    ''' </summary>
    Private Sub picOffersClose_Click(sender As Object, e As EventArgs) Handles picOffersClose.Click
        Try
            Timer1.Enabled = False
            Dim fsd As New FolderBrowserDialog
            fsd.ShowNewFolderButton = True
            MyPath3 = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath3", "")
            If MyPath3 = "" Then
                MyPath3 = My.Computer.FileSystem.SpecialDirectories.MyPictures
            End If
            fsd.RootFolder = Environment.SpecialFolder.MyComputer
            fsd.SelectedPath = MyPath3
            If fsd.ShowDialog() = DialogResult.OK Then
                MyPath3 = fsd.SelectedPath
            End If
            SaveSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath3", MyPath3)
            RefreshFolder(MyPath, MyPath2, MyPath3)

            Timer1.Enabled = True
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as PicOffers_Click, but for the open-counter box and the SecondScreenSlidePath2
    ''' setting.
    ''' </summary>
    Private Sub picOffersOPen_Click(sender As Object, e As EventArgs) Handles picOffersOPen.Click
        Try
            Timer1.Enabled = False
            Dim fsd As New FolderBrowserDialog
            fsd.ShowNewFolderButton = True
            MyPath2 = GetSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath2", "")
            If MyPath2 = "" Then
                MyPath2 = My.Computer.FileSystem.SpecialDirectories.MyPictures
            End If
            fsd.RootFolder = Environment.SpecialFolder.MyComputer
            fsd.SelectedPath = MyPath2
            If fsd.ShowDialog() = DialogResult.OK Then
                MyPath2 = fsd.SelectedPath
            End If
            SaveSetting(Application.ProductName, "Nexera", "SecondScreenSlidePath2", MyPath2)
            RefreshFolder(MyPath, MyPath2, MyPath3)
            Timer1.Enabled = True
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lblCustomer_Click(sender As Object, e As EventArgs) Handles lblCustomer.Click

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this file attaches it to no event.
    ''' </summary>
    Private Sub lblCurrentBillPoints_Click(sender As Object, e As EventArgs)

    End Sub
End Class
