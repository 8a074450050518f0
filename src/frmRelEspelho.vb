''' <summary>
''' Espelho da ordem em custos orçados ou efetivos, conforme pstrModo ("ORÇADO"/"EFETIVO"),
''' definido pelo menu antes do Show. O código do relatório não está no primeiro commit.
''' </summary>
Public Class frmRelEspelho

    Private mstrModo As String = ""

    ''' <summary>"ORÇADO" ou "EFETIVO"; o título acompanha, também com a tela já aberta.</summary>
    Public Property pstrModo() As String
        Get
            Return mstrModo
        End Get
        Set(ByVal value As String)
            mstrModo = value
            If mstrModo = "EFETIVO" Then
                Me.Text = "Espelho (Custos Efetivos)"
            Else
                Me.Text = "Espelho (Custos Orçados)"
            End If
        End Set
    End Property

End Class
