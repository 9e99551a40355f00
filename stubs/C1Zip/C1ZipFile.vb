' Stand-in for C1.C1Zip.C1ZipFile (ComponentOne C1Zip, commercial, not to be had here): only the members
' that ZipTools.vb calls, with the work handed on to DotNetZip (NuGet DotNetZip 1.16.0, Ionic.Zip).
' As C1Zip does, Password is used for the entries added or extracted after it is set, each Add writes
' into the archive at once and stores the bare file name, and ExtractFolder writes every entry into the
' folder. Extraction goes entry by entry under the entry's bare file name (no folder from the archive).
Imports System.IO
Imports Ionic.Zip

Namespace Global.C1.C1Zip

    Public Class C1ZipFile

        Private qZipPth As String = ""                  'ZIPファイルのパス
        Public Property Password As String = ""         'パスワード（""=なし）
        Public ReadOnly Property Entries As C1ZipEntryCollection

        Public Sub New()
            Entries = New C1ZipEntryCollection(Me)
        End Sub

        '既存ならば開き、無ければ作成する
        Public Sub New(ByVal qPth As String)
            Me.New()
            If File.Exists(qPth) Then Open(qPth) Else Create(qPth)
        End Sub

        Public Sub Open(ByVal qPth As String)
            qZipPth = qPth
        End Sub

        '空のZIPファイルを作成する（既存は上書き）
        Public Sub Create(ByVal qPth As String)
            Using oZip As New ZipFile
                oZip.Save(qPth)
            End Using
            qZipPth = qPth
        End Sub

        Friend Function oZip_Opn() As ZipFile
            Dim oZip As ZipFile = ZipFile.Read(qZipPth)
            oZip.Password = If(Password = "", Nothing, Password)
            Return oZip
        End Function

    End Class

    Public Class C1ZipEntryCollection

        Private ReadOnly oOwn As C1ZipFile

        Friend Sub New(ByVal oZipFil As C1ZipFile)
            oOwn = oZipFil
        End Sub

        'ファイルを追加する（ファイル名のみで格納）
        Public Sub Add(ByVal qFil As String)
            Using oZip As ZipFile = oOwn.oZip_Opn()
                oZip.AddFile(qFil, "")
                oZip.Save()
            End Using
        End Sub

        'フォルダ内のファイルを追加する（bSub=サブフォルダも、相対パスで格納）
        Public Sub AddFolder(ByVal qFol As String, ByVal qPat As String, ByVal bSub As Boolean)
            Using oZip As ZipFile = oOwn.oZip_Opn()
                ' DotNetZip takes "*.*" literally (names with a dot only); Windows means every file.
                oZip.AddSelectedFiles(If(qPat = "*.*", "*", qPat), qFol, "", bSub)
                oZip.Save()
            End Using
        End Sub

        '全エントリをフォルダへ解凍する（１つずつ、ファイル名のみで）
        Public Sub ExtractFolder(ByVal qFol As String)
            Using oZip As ZipFile = oOwn.oZip_Opn()
                For Each oEnt As ZipEntry In oZip.Entries
                    Dim qNme As String = oEnt.FileName.Substring(oEnt.FileName.LastIndexOfAny({"/"c, "\"c}) + 1)
                    If oEnt.IsDirectory OrElse qNme = "" Then Continue For
                    Using oMem As New MemoryStream
                        oEnt.Extract(oMem)
                        File.WriteAllBytes(Path.Combine(qFol, qNme), oMem.ToArray)
                    End Using
                Next
            End Using
        End Sub

    End Class

End Namespace
