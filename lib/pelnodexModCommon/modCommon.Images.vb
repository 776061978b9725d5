Imports System.IO
Imports System.Reflection

Namespace pelnodexModCommon

    ' Images in BLOB columns, and the maker modules loaded by file name.
    Partial Public Module modCommon

        ''' <summary>
        ''' Image from stored bytes (Byte() or a DataRow item); Nothing for NULL, empty or unreadable bytes.
        ''' </summary>
        Public Function ImgLoad(ByVal bytes As Object) As Image
            Dim data As Byte() = TryCast(bytes, Byte())
            If data Is Nothing OrElse data.Length = 0 Then Return Nothing
            Try
                Using ms As New MemoryStream(data), img As Image = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' PNG bytes of img for a BLOB column; Nothing for no image.
        ''' </summary>
        Public Function Image2Byte(ByVal img As Image) As Byte()
            If img Is Nothing Then Return Nothing
            Using ms As New MemoryStream, copy As New Bitmap(img)
                copy.Save(ms, Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>
        ''' SQL literal of a BLOB value, placed unquoted: NULL or X'hex'.
        ''' </summary>
        Public Function Blob_To_Str(ByVal bytes As Byte()) As String
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return "NULL"
            Return "X'" & BitConverter.ToString(bytes).Replace("-", "") & "'"
        End Function

        ''' <summary>
        ''' The type named className (any namespace) in dllFile of the application folder.
        ''' </summary>
        Private Function DllType(ByVal dllFile As String, ByVal className As String) As Type
            Dim asm As Assembly = Assembly.LoadFrom(Path.Combine(APPPATH, dllFile))
            Dim types As Type()
            Try
                types = asm.GetTypes()
            Catch ex As ReflectionTypeLoadException
                types = ex.Types
            End Try
            For Each t As Type In types
                If t IsNot Nothing AndAlso t.Name = className Then Return t
            Next
            Throw New TypeLoadException(className & " is not in " & dllFile)
        End Function

        ''' <summary>
        ''' A new instance of class className from dllFile (application folder); members are then
        ''' called late-bound.
        ''' </summary>
        Public Function DllReflection(ByVal dllFile As String, ByVal className As String) As Object
            Return Activator.CreateInstance(DllType(dllFile, className))
        End Function

        ''' <summary>
        ''' As DllReflection, passing ctorArgs to the constructor.
        ''' </summary>
        Public Function DllRef(ByVal dllFile As String, ByVal className As String, ByVal ctorArgs As Object()) As Object
            Return Activator.CreateInstance(DllType(dllFile, className), ctorArgs)
        End Function

    End Module

End Namespace
