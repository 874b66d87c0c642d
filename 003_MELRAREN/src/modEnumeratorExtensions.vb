' Splits a sequence into consecutive arrays of at most a given size, with every array full except
' possibly the last. The public Chunk checks its arguments and then hands arrays to a slicing
' iterator and any other sequence to a buffering iterator.
Imports System.Runtime.CompilerServices

Public Module modEnumeratorExtensions

    <Extension()>
    Public Function Chunk(Of TSource)(source As IEnumerable(Of TSource), size As Integer) As IEnumerable(Of TSource())
        ' Chunk is not itself an iterator, so these exceptions surface at the call rather than on
        ' first enumeration.
        If source Is Nothing Then
            Throw New ArgumentNullException("source")
        ElseIf size < 1 Then
            Throw New ArgumentOutOfRangeException("size")
        Else
            Dim sourceArray As TSource() = TryCast(source, TSource())

            If sourceArray IsNot Nothing Then
                If sourceArray.Length = 0 Then
                    Return Array.Empty(Of TSource())()
                End If
                Return ArrayChunkIterator(sourceArray, size)
            Else
                Return EnumerableChunkIterator(source, size)
            End If
        End If
    End Function

    Private Iterator Function ArrayChunkIterator(Of T)(source As T(), size As Integer) As IEnumerable(Of T())
        Dim i As Integer = 0
        While i < source.Length
            Dim remaining As Integer = source.Length - i

            Dim segment As ArraySegment(Of T)

            ' For a 7-element array and size 3, this yields slices of 3, 3 and then the remaining
            ' 1.
            If size < remaining Then
                segment = New ArraySegment(Of T)(source, i, size)
            Else
                segment = New ArraySegment(Of T)(source, i, remaining)
            End If

            i += segment.Count
            Yield segment.ToArray()

        End While
    End Function

    Private Iterator Function EnumerableChunkIterator(Of TSource)(source As IEnumerable(Of TSource), size As Integer) As IEnumerable(Of TSource())
        Dim enumerator As IEnumerator(Of TSource) = Nothing
        Try
            enumerator = source.GetEnumerator()

            If enumerator.MoveNext() Then
                ' The buffer starts small and doubles up to size, so a large size with a short
                ' source does not allocate a full array: size 10 grows 4, 8, 10.
                Dim intArraySize As Integer = Math.Min(size, 4)
                Dim i As Integer

                Do
                    Dim arr = New TSource(intArraySize - 1) {}
                    arr(0) = enumerator.Current

                    i = 1
                    If size <> arr.Length Then
                        Do While i < size AndAlso enumerator.MoveNext()
                            If i >= arr.Length Then
                                ' Doubling in Long keeps a large length from overflowing before
                                ' Math.Min caps it at size.
                                intArraySize = CInt(Math.Min(size, 2L * CLng(arr.Length)))

                                Array.Resize(arr, intArraySize)
                            End If

                            arr(i) = enumerator.Current

                            i += 1
                        Loop
                    Else
                        Do While i < arr.Length AndAlso enumerator.MoveNext()
                            arr(i) = enumerator.Current

                            i += 1
                        Loop
                    End If

                    ' A short final chunk is trimmed to the count actually read.
                    If i <> arr.Length Then Array.Resize(arr, i)

                    ' The loop repeats only after a full chunk, and its MoveNext leaves Current on
                    ' the first element of the next chunk.
                    Yield arr

                Loop While i >= size AndAlso enumerator.MoveNext()
            End If
        Finally
            ' The enumerator is released even when the consumer stops iterating early.
            If enumerator IsNot Nothing Then
                enumerator.Dispose()
            End If
        End Try

    End Function

End Module
