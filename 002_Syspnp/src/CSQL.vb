Public Module CSQL
    ''' <summary>
    ''' Makes text safe inside an SQL string literal by doubling each single quote.
    ''' </summary>
    Public Function SQLCheck(ByVal sText As String) As String
        Return sText.Replace("'", "''")
    End Function
End Module
