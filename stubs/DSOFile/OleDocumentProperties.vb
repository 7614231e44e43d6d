' DSOFile の代替(スタブ)。COM の DSOFile は使えないため、OLE 複合ファイル(.doc .xls .ppt など)の
' SummaryInformation / DocumentSummaryInformation を NPOI(POIFS・HPSF)で読み書きする。
' プログラムが呼ぶメンバーだけを持つ。
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HPSF
Imports NPOI.POIFS.FileSystem

Public Enum dsoFileOpenOptions
    dsoOptionDefault = 0
End Enum

Public Class OleDocumentProperties
    Private PstrPath As String = Nothing
    Private PobjFS As POIFSFileSystem = Nothing
    Private PobjSummary As SummaryProperties = Nothing

    ''' <summary>
    ''' This stub ignores ReadOnly and Options: the file is only ever read here, copied whole into
    ''' memory by POIFSFileSystem, and its stream closed before Open returns, so Save can still
    ''' rewrite it; DSOFile instead keeps the storage open until Close and refuses to save a
    ''' document opened read-only.
    ''' </summary>
    Public Sub Open(ByVal sfilename As String, Optional ByVal [ReadOnly] As Boolean = False,
                    Optional ByVal Options As dsoFileOpenOptions = dsoFileOpenOptions.dsoOptionDefault)
        Close()
        Try
            Using fs As New FileStream(sfilename, FileMode.Open, FileAccess.Read, FileShare.Read)
                PobjFS = New POIFSFileSystem(fs)
            End Using
            PobjSummary = New SummaryProperties(F_Read(SummaryInformation.DEFAULT_STREAM_NAME, PropertySetFactory.CreateSummaryInformation()),
                                                F_Read(DocumentSummaryInformation.DEFAULT_STREAM_NAME, PropertySetFactory.CreateDocumentSummaryInformation()))
            PstrPath = sfilename
        Catch ex As Exception
            Close()
            Throw New COMException(sfilename & ": " & ex.Message, ex)
        End Try
    End Sub

    Private Function F_Read(Of T As PropertySet)(ByVal strName As String, ByVal objNew As T) As T
        If Not PobjFS.Root.HasEntry(strName) Then Return objNew
        Return CType(PropertySetFactory.Create(PobjFS.Root, strName), T)
    End Function

    Public ReadOnly Property SummaryProperties As SummaryProperties
        Get
            If PobjSummary Is Nothing Then Throw New COMException("ファイルが開かれていません。")
            Return PobjSummary
        End Get
    End Property

    ''' <summary>
    ''' Save in this stub serializes the entire compound file from memory and overwrites the path
    ''' given to Open, instead of committing changes to the storage that DSOFile holds open.
    ''' </summary>
    Public Sub Save()
        If PobjFS Is Nothing Then Throw New COMException("ファイルが開かれていません。")
        Try
            S_Write(PobjSummary.PobjSI, SummaryInformation.DEFAULT_STREAM_NAME)
            S_Write(PobjSummary.PobjDSI, DocumentSummaryInformation.DEFAULT_STREAM_NAME)
            Using ms As New MemoryStream
                PobjFS.WriteFileSystem(ms)
                File.WriteAllBytes(PstrPath, ms.ToArray)
            End Using
        Catch ex As Exception
            Throw New COMException(PstrPath & ": " & ex.Message, ex)
        End Try
    End Sub

    Private Sub S_Write(ByVal objSet As SpecialPropertySet, ByVal strName As String)
        If PobjFS.Root.HasEntry(strName) Then PobjFS.Root.GetEntry(strName).Delete()
        PobjFS.Root.CreateDocument(strName, objSet.ToInputStream)
    End Sub

    Public Sub Close(Optional ByVal SaveBeforeClose As Boolean = False)
        If SaveBeforeClose AndAlso PobjFS IsNot Nothing Then Save()
        PobjFS = Nothing
        PobjSummary = Nothing
        PstrPath = Nothing
    End Sub
End Class

Public Class OleDocumentPropertiesClass
    Inherits OleDocumentProperties
End Class

Public Class SummaryProperties
    Friend ReadOnly PobjSI As SummaryInformation
    Friend ReadOnly PobjDSI As DocumentSummaryInformation

    Friend Sub New(ByVal objSI As SummaryInformation, ByVal objDSI As DocumentSummaryInformation)
        PobjSI = objSI
        PobjDSI = objDSI
    End Sub

    '無い項目は空
    Private Shared Function F_Value(ByVal objSet As SpecialPropertySet, ByVal intID As Integer) As Object
        Dim obj As Object = objSet.GetProperty(intID)
        If obj Is Nothing Then Return String.Empty
        Return obj
    End Function

    Public Property Title As String
        Get
            Return If(PobjSI.Title, String.Empty)
        End Get
        Set(value As String)
            PobjSI.Title = value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return If(PobjSI.Subject, String.Empty)
        End Get
        Set(value As String)
            PobjSI.Subject = value
        End Set
    End Property

    Public Property Author As String
        Get
            Return If(PobjSI.Author, String.Empty)
        End Get
        Set(value As String)
            PobjSI.Author = value
        End Set
    End Property

    Public Property Keywords As String
        Get
            Return If(PobjSI.Keywords, String.Empty)
        End Get
        Set(value As String)
            PobjSI.Keywords = value
        End Set
    End Property

    Public Property Comments As String
        Get
            Return If(PobjSI.Comments, String.Empty)
        End Get
        Set(value As String)
            PobjSI.Comments = value
        End Set
    End Property

    Public Property LastSavedBy As String
        Get
            Return If(PobjSI.LastAuthor, String.Empty)
        End Get
        Set(value As String)
            PobjSI.LastAuthor = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return If(PobjDSI.Category, String.Empty)
        End Get
        Set(value As String)
            PobjDSI.Category = value
        End Set
    End Property

    Public Property Company As String
        Get
            Return If(PobjDSI.Company, String.Empty)
        End Get
        Set(value As String)
            PobjDSI.Company = value
        End Set
    End Property

    Public Property Manager As String
        Get
            Return If(PobjDSI.Manager, String.Empty)
        End Get
        Set(value As String)
            PobjDSI.Manager = value
        End Set
    End Property

    Public ReadOnly Property RevisionNumber As Object
        Get
            Return F_Value(PobjSI, 9)
        End Get
    End Property

    Public ReadOnly Property Template As Object
        Get
            Return F_Value(PobjSI, 7)
        End Get
    End Property

    Public ReadOnly Property TotalEditTime As Object
        Get
            If PobjSI.GetProperty(10) Is Nothing Then Return String.Empty
            Return PobjSI.EditTime \ 60000     '分
        End Get
    End Property

    Public ReadOnly Property DateLastPrinted As Object
        Get
            Return F_Value(PobjSI, 11)
        End Get
    End Property

    Public ReadOnly Property DateCreated As Object
        Get
            Return F_Value(PobjSI, 12)
        End Get
    End Property

    Public ReadOnly Property DateLastSaved As Object
        Get
            Return F_Value(PobjSI, 13)
        End Get
    End Property

    Public ReadOnly Property PageCount As Object
        Get
            Return F_Value(PobjSI, 14)
        End Get
    End Property

    Public ReadOnly Property WordCount As Object
        Get
            Return F_Value(PobjSI, 15)
        End Get
    End Property

    Public ReadOnly Property CharacterCount As Object
        Get
            Return F_Value(PobjSI, 16)
        End Get
    End Property

    Public ReadOnly Property ApplicationName As Object
        Get
            Return F_Value(PobjSI, 18)
        End Get
    End Property

    Public ReadOnly Property PresentationFormat As Object
        Get
            Return F_Value(PobjDSI, 3)
        End Get
    End Property

    Public ReadOnly Property ByteCount As Object
        Get
            Return F_Value(PobjDSI, 4)
        End Get
    End Property

    Public ReadOnly Property LineCount As Object
        Get
            Return F_Value(PobjDSI, 5)
        End Get
    End Property

    Public ReadOnly Property ParagraphCount As Object
        Get
            Return F_Value(PobjDSI, 6)
        End Get
    End Property

    Public ReadOnly Property SlideCount As Object
        Get
            Return F_Value(PobjDSI, 7)
        End Get
    End Property

    Public ReadOnly Property NoteCount As Object
        Get
            Return F_Value(PobjDSI, 8)
        End Get
    End Property

    Public ReadOnly Property HiddenSlideCount As Object
        Get
            Return F_Value(PobjDSI, 9)
        End Get
    End Property

    Public ReadOnly Property MultimediaClipCount As Object
        Get
            Return F_Value(PobjDSI, 10)
        End Get
    End Property

    Public ReadOnly Property CharacterCountWithSpaces As Object
        Get
            Return F_Value(PobjDSI, 17)
        End Get
    End Property

    Public ReadOnly Property SharedDocument As Object
        Get
            Return F_Value(PobjDSI, 19)
        End Get
    End Property

    Public ReadOnly Property Version As Object
        Get
            Dim obj As Object = PobjDSI.GetProperty(23)
            If obj Is Nothing Then Return String.Empty
            Return (CInt(obj) >> 16).ToString & "." & (CInt(obj) And &HFFFF).ToString("0000")
        End Get
    End Property
End Class
