Module ValidationExtension

    ''' <summary>
    ''' Adds the value to the given array
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="arr"></param>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Add(Of T)(ByRef arr() As T, ByVal item As T)
        ' ByRef is required because Array.Resize replaces the array. Each call copies every
        ' element.
        System.Array.Resize(arr, arr.Length + 1)
        arr(arr.Length - 1) = item
    End Sub

End Module
