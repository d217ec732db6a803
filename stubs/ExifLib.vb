' Stand-in for ExifLib, which no registry here serves. It hands the reading on to the NuGet
' package MetadataExtractor and gives the tags of the JPEG's Exif sub-IFD.
Imports MetadataExtractor
Imports MetadataExtractor.Formats.Exif
Imports MetadataExtractor.Formats.Jpeg

Namespace Global.ExifLib

    Public Enum ExifTags
        FNumber = ExifDirectoryBase.TagFNumber
        DateTimeOriginal = ExifDirectoryBase.TagDateTimeOriginal
    End Enum

    Public Class ExifReader
        Implements IDisposable

        Private ReadOnly exif As ExifSubIfdDirectory

        ''' <summary>
        ''' Throws when the file is not a readable JPEG.
        ''' </summary>
        Public Sub New(fileName As String)
            exif = JpegMetadataReader.ReadMetadata(fileName).OfType(Of ExifSubIfdDirectory)().FirstOrDefault()
        End Sub

        ''' <summary>
        ''' Gives False, and leaves result alone, when the tag is absent.
        ''' </summary>
        Public Function GetTagValue(Of T)(tag As ExifTags, ByRef result As T) As Boolean
            If exif Is Nothing OrElse Not exif.ContainsTag(tag) Then Return False
            If GetType(T) Is GetType(Date) Then
                result = CType(CObj(exif.GetDateTime(tag)), T)
            Else
                result = CType(Convert.ChangeType(exif.GetObject(tag), GetType(T)), T)
            End If
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
