' Builds the application's folder paths and copies or moves whole folders, through a single lazily
' created instance obtained from GetMe. The SC folder is a company-named folder under the user's
' Documents folder; the app folder and the backup root sit inside it, and versioned backup folders
' sit inside the backup root. CopyFolder and RenameFolder return False when the source folder is
' missing or the copy or move throws.
Option Explicit On
Option Strict On

Imports System.IO

Public Class Common
	''' <summary>
	''' Shared single instance, set on the first call to GetMe; the private constructor prevents any
	''' other way to create one.
	''' </summary>
	Private Shared _Me As Common

	Public Const COMPANY_NAME As String = "JalveVan"
	Public Const APP_NAME As String = "Gene-Wave_V3"
	''' <summary>
	''' Backup root name, for example "Gene-Wave_V3.BAK".
	''' </summary>
	Private Const BACKUP_FOLDER_NAME As String = APP_NAME & ".BAK"
	Public Shared Property ExecSCNPMainCls() As Object = New Object

    ''' <summary>新しい「Common」オブジェクトを初期化します</summary>
	Private Sub New()
		MyBase.New()
	End Sub
    ''' <summary>「Common」オブジェクトの新しいインスタンスを生成</summary>
    Public Shared Function GetMe() As Common
        If _Me Is Nothing Then _Me = New Common
        Return _Me
    End Function

    '************************************************************************
    '本体側のパスはこのインスタンスで取得する▼
    '************************************************************************
    ''' <summary>実行ファイルのあるフォルダのフルパス</summary>
    Public Function GetExecDirectory() As Object
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>SC用ドキュメント関連ファイルの格納フォルダ</summary>
    Public Function GetSCDirectory() As Object
        Dim dirPath As String
        dirPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dirPath = Path.Combine(dirPath, COMPANY_NAME)
        Return dirPath
    End Function

    ''' <summary>アプリケーションの標準格納フォルダ　※オリジナル</summary>
    Public Function GetAppDirectory() As Object
        Dim dirPath As String = CStr(GetSCDirectory())
        dirPath = Path.Combine(dirPath, APP_NAME)
        Return dirPath
    End Function
    ''' <summary>SampleDataディレクトリフルパス</summary>
    Function GetSampleDataDirectoryOrigin() As Object
        ' Folder beside the executable, named like the app folder under the SC folder.
        Return Path.Combine(CStr(GetExecDirectory()), APP_NAME)
    End Function

    ''' <summary>GW3アプリケーションの設定ファイルのディレクトリフルパス(fpr V3.0.0.0)</summary>
    Function GetBackUpDirectoryRoot() As Object
        Return Path.Combine(CStr(GetSCDirectory()), BACKUP_FOLDER_NAME)
    End Function

    ''' <summary>バックアップ格納フォルダ　※オリジナル格納先(旧バージョン)</summary>
    Public Function GetBackUpDirectoryOrigin(ByVal Version As String) As Object
        ' For example, Version "3.0" gives the folder "Gene-Wave_V3.3.0" inside the backup root.
        Return Path.Combine(CStr(GetBackUpDirectoryRoot), APP_NAME & "." & Version)
    End Function
    ''' <summary>カスタム設定用フォルダにコピー</summary>
    Public Function CopyFolder(ByVal SourcePath As String, ByVal DestPath As String) As Boolean
        Dim ret As Boolean = True
        ' Clears ReadOnly on every existing destination file, including subfolders, so the
        ' overwriting copy below can replace them.
        If Not Directory.Exists(DestPath) Then
            Directory.CreateDirectory(DestPath)
        Else
            Dim files() As String = Directory.GetFiles(DestPath, "*", SearchOption.AllDirectories)
            For Each file As String In files
                Dim attributes As IO.FileAttributes = IO.File.GetAttributes(file)
                IO.File.SetAttributes(file, attributes And Not IO.FileAttributes.ReadOnly)
            Next
        End If
        If Directory.Exists(SourcePath) Then
            Try
                ' Overwrite is True, so same-named files are replaced; destination files absent
                ' from the source stay.
                My.Computer.FileSystem.CopyDirectory(SourcePath, DestPath, True)
            Catch ex As Exception
                ' A failure can leave the destination partly copied.
                ret = False
            End Try
        Else
            '元のフォルダがない
            ret = False
        End If
        Return ret
    End Function

    ''' <summary>バックアップ格納フォルダへ移動</summary>
    Public Function RenameFolder(ByVal SourcePath As String, ByVal DestPath As String) As Boolean
        Dim ret As Boolean = True
        If Directory.Exists(SourcePath) Then
            Try
                ' Directory.Move throws if DestPath already exists, which returns False here.
                Directory.Move(SourcePath, DestPath)
            Catch ex As Exception
                ret = False
            End Try
        Else
            '元のフォルダがない
            ret = False
        End If
        Return ret
    End Function
    Public Sub ShowSCNPErrorDialog()
        Dim dlg As New ShowURL
        dlg.ShowDialog()
        ' A dialog shown modally is not disposed on close, so it is disposed here.
        dlg.Dispose()
    End Sub
End Class
