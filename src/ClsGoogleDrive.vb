Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Services
Imports Google.Apis.Download
Imports Google.Apis.Requests
Imports Google.Apis.Upload
Imports System.IO
Imports System.Threading
Imports System.Net.Http
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.ExceptionServices

Public Class clsGoogleDrive
  ''' <summary>
  ''' This starts without credentials. Only the upload and folder methods call CreateService, so the
  ''' other methods need one of those to have run first.
  ''' </summary>
  Private Service As New DriveService
  Private Sub CreateService()

    'First We Need to Create Our Service, We Can Create One or Many Service Upon Our Project Needs
    Dim ApiClientID = "<CLIENT_ID>"
    Dim Secretkey = "<CLIENT_SECRET>"

    ' The values from the application settings always replace the ones assigned above.
    ApiClientID = mdlMain.DCSApp.ApiClientID
    Secretkey = mdlMain.DCSApp.Secretkey

    ' Result blocks the calling thread until authorization finishes, which may include an
    ' interactive sign-in. The token is kept under the key "user".
    Dim Credential As UserCredential = GoogleWebAuthorizationBroker _
.AuthorizeAsync(New ClientSecrets With {
.ClientId = ApiClientID,
.ClientSecret = Secretkey},
    {DriveService.Scope.Drive}, "user", CancellationToken.None).Result


    ' UploadFile and CreateFolder compare against this ApplicationName to decide whether to
    ' authorize again. Keep the strings identical.
    Service = New Google.Apis.Drive.v3.DriveService(New BaseClientService.Initializer() With
{
.HttpClientInitializer = Credential,
.ApplicationName = "Valnorio Nexera"
})
  End Sub

  Public Function GrantFilePermission(FileID As String, UserRights As clsUserRights) As String
    Dim request As BatchRequest = New BatchRequest(Service)

    Dim callback As BatchRequest.OnResponse(Of Permission) = Function(permission As Permission, [error] As RequestError, index As Integer, message As HttpResponseMessage)
                                                               If [error] IsNot Nothing Then
                                                                 Return [error].Message
                                                               Else
                                                                 Return "Permission ID: " & permission.Id
                                                               End If
                                                             End Function
    Dim P = New Permission()

    P.Type = UserRights.mType
    P.Role = UserRights.mRole
    P.EmailAddress = UserRights.mEmailAddress

    Dim Req As PermissionsResource.CreateRequest = Service.Permissions.Create(P, FileID)
    Req.Fields = "id"
    request.Queue(Of Permission)(Req, callback)

    ' Every shared item also gets writer access for this domain, whatever UserRights says.
    Dim P2 As New Permission()
    P2.Type = "domain"
    P2.Role = "writer"
    P2.Domain = "company.example"
    Dim Req2 As PermissionsResource.CreateRequest = Service.Permissions.Create(P2, FileID)
    Req2.Fields = "id"
    request.Queue(Of Permission)(Req2, callback)
    ' This is not awaited, so the method returns before either permission exists, and failures are
    ' not reported to the caller.
    Dim R = request.ExecuteAsync()

    ' Always returns the FileID that was passed in, never a permission ID.
    Dim ReturnID = FileID

    Return ReturnID
  End Function


  Public Function GetShareableLink(FileID As String) As String

    Dim Req As Google.Apis.Drive.v3.FilesResource.ListRequest = Service.Files.List()
    Req.Fields = "files(id, webViewLink)"     ' We Just Need ID's and Shareable Link

    ' Only the first page of results is searched. A file beyond it gives an empty string.
    Dim Result As List(Of Google.Apis.Drive.v3.Data.File) = Req.Execute.Files
    If Result.Count > 0 Then                  ' Check If We Have Data on Drive
      For Each item As Google.Apis.Drive.v3.Data.File In Result
        If item.Id = FileID Then
          Return item.WebViewLink
        End If
      Next
    End If
    Return ""
  End Function

  Public Function DownloadFileFromDrive(FileID As String) As MemoryStream


    'Create Request
    Dim DownloadRequest As FilesResource.GetRequest = Service.Files.Get(FileID)

    ' Wrap Response into Memory Stream
    Dim DownloadedFileStream As New MemoryStream()

    'Send Request and Save MemoryStream into DownloadedFileStream Variable
    Dim progress = DownloadRequest.DownloadWithStatus(DownloadedFileStream)

    'Check the Result of Download
    While progress.Status = DownloadStatus.Downloading Or progress.Status = DownloadStatus.NotStarted
      Dim StatusText As String
      Select Case progress.Status
        Case DownloadStatus.Downloading
          StatusText = "Downloading"
        Case DownloadStatus.Completed
          StatusText = "Completed"
          Exit While
        Case DownloadStatus.Failed
          StatusText = "Failed"
          Exit While
      End Select
    End While

    ' The position is left at the end of the written data, so reset it before reading. A failed
    ' download still returns the stream.
    Return DownloadedFileStream

  End Function

  Public Class clsUserRights
    Public mType As String            ' Review UserType ENUM
    Public mRole As String            ' Review UserRole ENUM
    Public mEmailAddress As String     ' Review Email Address Used With UserType UserEMailAddress

    Public Sub New()                             ' Default Permission to Anyone Who Has Link and Can Read
      mType = "anyone"
      mRole = "reader"
      mEmailAddress = Nothing
    End Sub

    ''' <summary>
    ''' Enum member names are sent as the permission type and role strings, so renaming a member
    ''' changes the value sent. An empty or Nothing email is stored as Nothing.
    ''' </summary>
    Public Sub New(Optional type As UserType = UserType.anyone, Optional role As UserRole = UserRole.reader, Optional email As String = Nothing)
      mType = System.Enum.GetName(GetType(UserType), type)
      mRole = System.Enum.GetName(GetType(UserRole), role)
      If email <> "" Then
        mEmailAddress = email
      End If
      If email = "" Then
        mEmailAddress = Nothing
      End If
    End Sub


    Public Enum UserType
      user
      group
      domain
      anyone
    End Enum

    Public Enum UserRole
      writer
      commenter
      reader
    End Enum


  End Class

  Public Async Function UploadFile(DriveDisplayName As String, FilePath As String, UserRights As clsUserRights) As Threading.Tasks.Task(Of String)
    If Service.ApplicationName <> "Valnorio Nexera" Then
      CreateService()                              ' if the Service is Null We Will Initial it & by that we divided it to new Function
    End If
    Dim DriveFile As New Google.Apis.Drive.v3.Data.File
    DriveFile.Name = DriveDisplayName
    ' FileMode.Open with no access argument asks for read and write access, so a read-only file
    ' throws here. The content is always sent as application/pdf.
    Dim FileStream = New FileStream(FilePath, FileMode.Open)  ' we open the file that we select in Memory
    Dim MyUploder As FilesResource.CreateMediaUpload = Service.Files.Create(DriveFile, FileStream, "application/pdf")
    MyUploder.Fields = "id"

    Dim AsyncUploaded As IUploadProgress = Await MyUploder.UploadAsync  'upload is done in background not to disrupt our main program thread
    ' After the message the method carries on to read ResponseBody.
    If AsyncUploaded.Status = UploadStatus.Failed Then
      MsgBox(AsyncUploaded.Exception.Message)
    End If

    Dim UploadedFile As New Google.Apis.Drive.v3.Data.File
    UploadedFile = MyUploder.ResponseBody       'upload file contains file information from Drive
    FileStream.Dispose()

    GrantFilePermission(UploadedFile.Id, UserRights)
    Return UploadedFile.Id

  End Function

  Public Async Function UploadFile(DriveDisplayName As String, FilePath As String, FolderID As String, UserRights As clsUserRights) As Threading.Tasks.Task(Of String)
    If Service.ApplicationName <> "Valnorio Nexera" Then
      CreateService()                              ' if the Service is Null We Will Initial it & by that we divided it to new Function
    End If
    Dim DriveFile As New Google.Apis.Drive.v3.Data.File
    DriveFile.Name = DriveDisplayName

    ' The file is placed in this single folder, for example an ID returned by CreateFolder.
    DriveFile.Parents = New List(Of String)({FolderID})  ' This Section is Added for Upload File Specially Perposes

    Dim FileStream = New FileStream(FilePath, FileMode.Open)  ' we open the file that we select in Memory
    Dim MyUploder As FilesResource.CreateMediaUpload = Service.Files.Create(DriveFile, FileStream, "application/pdf")
    MyUploder.Fields = "id"

    Dim AsyncUploaded As IUploadProgress = Await MyUploder.UploadAsync  'upload is done in background not to disrupt our main program thread
    If AsyncUploaded.Status = UploadStatus.Failed Then
      MsgBox(AsyncUploaded.Exception.Message)
    End If

    Dim UploadedFile As New Google.Apis.Drive.v3.Data.File
    UploadedFile = MyUploder.ResponseBody       'upload file contains file information from Drive
    FileStream.Close()
    FileStream.Dispose()

    GrantFilePermission(UploadedFile.Id, UserRights)
    Return UploadedFile.Id

  End Function

  Public Async Function CreateFolder(FolderName As String, UserRights As clsUserRights) As Threading.Tasks.Task(Of String)

    If Service.ApplicationName <> "Valnorio Nexera" Then
      CreateService()                              ' if the Service is Null We Will Initial it & by that we divided it to new Function
    End If
    Dim DriveFile As New Google.Apis.Drive.v3.Data.File
    DriveFile.Name = FolderName
    ' This MIME type makes Drive create a folder instead of a file.
    DriveFile.MimeType = "application/vnd.google-apps.folder"
    Dim CreateRequest = Service.Files.Create(DriveFile)
    ' Only the ID is requested, so the other fields of the returned object are empty.
    CreateRequest.Fields = "id"   'The ID Of Folder wich can used to push files into it
    Dim UploadedFile As New Google.Apis.Drive.v3.Data.File()
    UploadedFile = Await CreateRequest.ExecuteAsync   'the request is async so it get the main thread
    UploadedFile.OwnedByMe = True
    UploadedFile.ViewersCanCopyContent = True
    UploadedFile.WritersCanShare = True

    GrantFilePermission(UploadedFile.Id, UserRights)
    Return UploadedFile.Id

  End Function

End Class
