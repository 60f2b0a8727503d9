''' <summary>A header writer of the medication lists: text, fore colour and back colour.</summary>
Public Delegate Sub TextColorAction(Of T1, T2, T3)(text As T1, foreColor As T2, backColor As T3)

''' <summary>Turns one stored medication value into its shown form (e.g. "0930" into "09:30").</summary>
Public Delegate Function MdDataFunc(Of T, TResult)(value As T) As TResult
