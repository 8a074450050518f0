' Stand-in for the outside update library "AutoUpdate" (its update server can't be had here).
' Data the program hands to the library before a check: which program, company and user.

Namespace AutoUpdate

    Public Module modPrincipal

        ''' <summary>Nome do assembly de entrada (o executável do sistema).</summary>
        Public strAssemblyName As String = ""
        ''' <summary>Nome do sistema, usado nos títulos das janelas de atualização.</summary>
        Public strNomeSistema As String = ""
        Public intIdEmpresa As Integer
        Public intIdUsuario As Integer

        ''' <summary>Normal = verificação ao abrir o sistema; Sistema = pedida pelos menus.</summary>
        Public Enum TipoUpdate
            Normal
            Sistema
        End Enum

    End Module

End Namespace
