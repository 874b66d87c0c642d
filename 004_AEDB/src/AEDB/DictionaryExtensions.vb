Imports System.Runtime.CompilerServices

Namespace AEDB
''' <summary>
''' Merge helpers pass each source item, together with the destination dictionary, to a caller
''' action. The action alone decides whether to insert, combine or skip.
''' </summary>
Friend Module DictionaryExtensions

	''' <summary>
	''' A merger action between values of the two dictionaries.
	''' </summary>
	Public Delegate Sub agxDictionaryMerger(Of TDestKey, TDestValue, TSource)(ByVal dic As IDictionary(Of TDestKey, TDestValue), ByVal value As TSource)

	''' <summary>
	''' A merger action between values of the two dictionaries (uses single user token)
	''' </summary>
	Public Delegate Sub agxDictionaryMerger(Of TDestKey, TDestValue, TSourceValue, TToken)(ByVal dicDest As IDictionary(Of TDestKey, TDestValue), ByVal value As TSourceValue, ByVal token As TToken)

    ''' <summary>
    ''' A merger action between values of the two dictionaries (uses two user tokens)
    ''' </summary>
    Public Delegate Sub agxDictionaryMerger(Of TDestKey, TDestValue, TSourceValue, TToken, TOtherToken)(ByVal dicDest As IDictionary(Of TDestKey, TDestValue), ByVal value As TSourceValue, ByVal token As TToken, ByVal other As TOtherToken)

    ''' <summary>
	''' Merges values from the given sequence according to the given action.
	''' </summary>
	''' <param name="this">The 'this' dictionary.</param>
	''' <param name="source">Source sequence.</param>
	''' <param name="token">First user token.</param>
	''' <param name="other">Second user token.</param>
	''' <param name="action">Merger action.</param>
	<Extension()> _
	Public Sub Merge(Of TDestKey, TDestValue, TSourceValue, TToken, TOtherToken) _
	( _
        ByVal this As IDictionary(Of TDestKey, TDestValue), _
        ByVal source As IEnumerable(Of TSourceValue), _
        ByVal token As TToken, _
        ByVal other As TOtherToken, _
		ByVal action As agxDictionaryMerger(Of TDestKey, TDestValue, TSourceValue, TToken, TOtherToken) _
	)
        ' Items are passed in sequence order. Both tokens go unchanged to every call, so the
        ' action can share state without a closure.
        Using iter As System.Collections.Generic.IEnumerator(Of TSourceValue) = source.GetEnumerator()
            Do While iter.MoveNext()
                action.Invoke(this, iter.Current, token, other)
            Loop
        End Using
    End Sub

    ''' <summary>
	''' Merges values from the given sequence according to the given action.
	''' </summary>
	''' <param name="this">The 'this' dictionary.</param>
	''' <param name="source">Source sequence.</param>
	''' <param name="token">Single user token.</param>
	''' <param name="action">Merger action.</param>
	<Extension()> _
	Public Sub Merge(Of TDestKey, TDestValue, TSourceValue, TToken) _
	( _
		ByVal this As IDictionary(Of TDestKey, TDestValue), _
		ByVal source As IEnumerable(Of TSourceValue), _
		ByVal token As TToken, _
		ByVal action As agxDictionaryMerger(Of TDestKey, TDestValue, TSourceValue, TToken) _
	)
        ' Same as the two-token overload, with a single token passed to every call.
        Using iter As System.Collections.Generic.IEnumerator(Of TSourceValue) = source.GetEnumerator()
            Do While iter.MoveNext()
                action.Invoke(this, iter.Current, token)
            Loop
        End Using
	End Sub

	''' <summary>
	''' Merges values from the given sequence according to the given action.
	''' </summary>
	''' <param name="this">The 'this' dictionary.</param>
	''' <param name="source">Source sequence.</param>
	''' <param name="action">Merger action.</param>
	<Extension()> _
	Public Sub Merge(Of TDestKey, TDestValue, TSourceValue) _
	( _
		ByVal this As IDictionary(Of TDestKey, TDestValue), _
		ByVal source As IEnumerable(Of TSourceValue), _
		ByVal action As agxDictionaryMerger(Of TDestKey, TDestValue, TSourceValue) _
	)
        ' The action gets only the dictionary and the item. Any other state must come from the
        ' action itself.
        Using iter As System.Collections.Generic.IEnumerator(Of TSourceValue) = source.GetEnumerator()
            Do While iter.MoveNext()
                action.Invoke(this, iter.Current)
            Loop
        End Using
	End Sub

    <Extension()> _
    Public Sub AddRange(Of TKey, TValue)(ByVal this As IDictionary(Of TKey, TValue), ByVal dic As IDictionary(Of TKey, TValue))
        Using iter As System.Collections.Generic.IEnumerator(Of KeyValuePair(Of TKey, TValue)) = dic.GetEnumerator()
            Do While iter.MoveNext()
                ' Indexer assignment, not Add: a key already present is overwritten by the value
                ' from dic, so duplicates do not throw and dic wins.
                this(iter.Current.Key) = iter.Current.Value
            Loop
        End Using
    End Sub

End Module

End Namespace
