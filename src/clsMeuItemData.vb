''' <summary>
''' Pairs any value with a description, and ToString returns only the description, so a list showing
''' the object displays that text.
''' </summary>
Public Class clsMeuItemData

    ' https://support.microsoft.com/pt-br/kb/319390

    Public pobjValor As [Object]
    Public pstrDescricao As String

    Public Sub New(ByVal aobjNovoValor As Object, ByVal astrNovaDescricao As String)

        pobjValor = aobjNovoValor
        pstrDescricao = astrNovaDescricao

    End Sub

    ''' <summary>
    ''' The stored value never appears here; a Nothing description yields Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return pstrDescricao
    End Function

End Class
