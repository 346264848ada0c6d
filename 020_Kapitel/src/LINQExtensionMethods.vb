' Returns a query's trace text by reflectively calling the query's own ToTraceString method, or an
' empty string if the method is absent.
Imports System.Runtime.CompilerServices
Imports System.Reflection

Module LINQExtensionMethods

<Extension()> _
Function ToTraceString(query As IQueryable) As String
    Dim traceable = query.GetType().GetMethod("ToTraceString")
    Return If(traceable IsNot Nothing, traceable.Invoke(query, Nothing).ToString(), "")
End Function


End Module
