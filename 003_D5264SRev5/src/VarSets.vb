''' <summary>
''' Runs one member on every register of a set (003's ConfigData, 018's ASCII sets) in the order
''' the set declares them, which is also the order of the configuration file. It stops at the first
''' register that fails: a False result, or an exception such as a file that ends too soon.
''' </summary>
Public Module VarSets
    Public Function ForEachVar(ByVal vars As Object, ByVal member As String, ByVal ParamArray args() As Object) As Boolean
        Try
            For Each f In vars.GetType().GetFields()
                Dim result = CallByName(f.GetValue(vars), member, CallType.Method, args)
                If TypeOf result Is Boolean AndAlso Not result Then Return False
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Module
