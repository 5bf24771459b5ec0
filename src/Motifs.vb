' Keeps a motif library as folders holding named sections holding motifs, each motif being copies
' of the lace items that were selected in a document when it was added. The library lives in
' motifs.xml in AppSettingsFolder and is read and written whole by XmlSerializer, which builds
' each object through its parameterless constructor and then fills its public fields. AddMotif
' finds or creates the folder and section and then saves the entire library, so each addition
' reaches disk before it returns. LoadDefault seeds a missing file from the built-in master
' library before reading it.
Imports System.IO
Imports System.Xml.Serialization

Public Class MotifCollection
    Public Folders As New List(Of MotifFolder)
    Public Sub AddMotif(ByRef doc As frmDocument, ByVal FolderName As String, ByVal SectionName As String, ByVal MotifName As String)

        ' Folder and section names match regardless of case, so adding to "edges" when "Edges"
        ' exists uses the existing folder and keeps its spelling; a new one is made only when none
        ' matches.
        Dim ThisFolder = Folders.Find(Function(f) f.FolderName.ToUpper = FolderName.ToUpper)
        If ThisFolder Is Nothing Then
            ThisFolder = New MotifFolder(FolderName)
            Folders.Add(ThisFolder)
        End If
        Dim ThisSection = ThisFolder.Sections.Find(Function(s) s.SectionName.ToUpper = SectionName.ToUpper)
        If ThisSection Is Nothing Then
            ThisSection = New MotifSection(SectionName)
            ThisFolder.Sections.Add(ThisSection)
        End If
        ' Motif names are not checked, so a repeated name adds a second motif alongside the first.
        ThisSection.Motifs.Add(New Motif(doc, MotifName))
        SaveMotifCollection()
    End Sub
    ''' <summary>
    ''' Never returns Nothing. A missing settings folder, an empty file or a read error all give an
    ''' empty collection; a read error of the library is shown first.
    ''' </summary>
    Public Shared Function LoadDefault(Optional ByVal FileName As String = "") As MotifCollection
        If Directory.Exists(AppSettingsFolder) Then
            ' The file name is appended directly to AppSettingsFolder; a non-empty FileName
            ' replaces the whole path.
            Dim FName As String = AppSettingsFolder & "motifs.xml"
            If FileName <> "" Then FName = FileName
            Try
                ' A missing file, whether the default one or a named one, is first written from
                ' the master library resource, so a first run starts with the built-in motifs.
                If Not File.Exists(FName) Then
                    Dim DefaultMotifs As String = My.Resources.LaceResources.motifs_master.ToString
                    Dim sw = New StreamWriter(FName)
                    sw.Write(DefaultMotifs)
                    sw.Close()
                End If

                If File.Exists(FName) Then
                    Dim fi = New FileInfo(FName)
                    ' A zero-length file skips deserializing and falls through to the empty
                    ' collection at the end.
                    If fi.Length > 0 Then
                        Dim x = New XmlSerializer(GetType(MotifCollection))
                        Using sr = New StreamReader(FName)
                            Return CType(x.Deserialize(sr), MotifCollection)
                        End Using
                    End If
                End If
            Catch ex As Exception
                ' An unreadable library is kept as motifs.xml.bad, so that the next save does not
                ' lose the motifs it holds. A backup being restored is only reported as empty.
                If FileName = "" Then
                    MsgBox("Error loading motifs:" & ex.Message)
                    Try
                        ' The copy overwrites any earlier .bad file, and a failed copy is ignored
                        ' so the empty collection is still returned.
                        File.Copy(FName, FName & ".bad", True)
                    Catch
                    End Try
                End If
                Return New MotifCollection
            End Try
        End If
        Return New MotifCollection
    End Function
    Public Sub SaveMotifCollection(Optional ByVal FileName As String = "")
        If Not Directory.Exists(AppSettingsFolder) Then Directory.CreateDirectory(AppSettingsFolder)
        Dim FName As String = AppSettingsFolder & "motifs.xml"
        If FileName <> "" Then FName = FileName
        Try
            Using sw = New StreamWriter(FName)
                Dim x = New XmlSerializer(GetType(MotifCollection))
                x.Serialize(sw, Me)
            End Using
        Catch ex As Exception
            MsgBox("Error saving motifs:" & ex.Message)
        End Try
    End Sub
    Public Function NumberOfMotifs() As Integer
        Dim num As Integer = 0
        For Each folder In Folders
            num = num + folder.NumberOfMotifs
        Next
        Return num
    End Function
End Class

Public Class MotifFolder
    Public FolderName As String = My.Resources.New_Folder__
    Public Sections As New List(Of MotifSection)
    Public Sub New()
    End Sub
    Public Sub New(ByVal FolderName As String)
        Me.FolderName = FolderName
    End Sub
    Public Function NumberOfMotifs() As Integer
        Dim num As Integer = 0
        For Each section In Sections
            num = num + section.Motifs.Count
        Next
        Return num
    End Function
End Class

<Serializable()>
Public Class MotifSection
    Public SectionName As String = My.Resources.New_Section__
    Public Motifs As New List(Of Motif)
    Public Sub New()
    End Sub
    Public Sub New(ByVal SectionName As String)
        Me.SectionName = SectionName
    End Sub
End Class

<Serializable()>
Public Class Motif
    ''' <summary>
    ''' Each new Motif gets a fresh GUID here; when a motif is read from XML, the stored ID replaces
    ''' it.
    ''' </summary>
    Public MotifID As String = Guid.NewGuid.ToString
    Public MotifName As String
    Public MotifItems As New List(Of clsLaceItem)

    Public Sub New()
        MotifName = My.Resources.No_Name__
    End Sub

    Public Sub New(ByRef doc As frmDocument, ByVal Name As String)
        MotifName = Name
        ' Items are taken in document order, and with nothing selected the motif is still created
        ' with an empty item list.
        For Each it In doc.Items
            If it.Selected Then
                MotifItems.Add(New clsLaceItem(it))
            End If
        Next
    End Sub
End Class
