' Saves the items of a MenuStrip as rows in the nss.menu_sistema table for the system given by
' intIdSistema. GravaMenusSistema deletes that system's rows and, only if Executar reports
' success, resets the counters and walks the tree. GetMenuItems handles the top-level items,
' GetChildNodes recurses through drop-down items, and InsertMenuStrip runs one INSERT per item.
' The shared menuId counter numbers items in depth-first order, and each item's number becomes the
' parent id of its children.
Imports System
Imports System.Windows.Forms

Public Module modPermissaoMenu

    ' Globals
    Private menuId As Integer = 0
    Private menuLevel As Integer = 0

    Public Sub GravaMenusSistema(ByVal menuStrip As MenuStrip, ByVal mostrarConfirmacao As Boolean)
        ' Atualizar menus no banco de dados
        Dim strSQL As String = ""

        ' -------------------------------------------------------------------------
        ' Atualizar os menus do sistema para uso no painel de controle de permissões
        ' -------------------------------------------------------------------------
        ' Remover todos os registros de menu deste sistema antes de inserir os novos
        strSQL = "DELETE "
        strSQL = strSQL & "FROM `nss`.`menu_sistema` "
        strSQL = strSQL & "WHERE `id_sistema` = " & intIdSistema & " "

        ' Inserts happen only if the delete succeeded. Counters are reset first so the numbering
        ' restarts at 1 on each save.
        If Executar(strSQL, False, 0, "") Then
            ' Carregar e inserir os menus no banco
            menuId = 0
            menuLevel = 0
            GetMenuItems(menuStrip)

            If mostrarConfirmacao Then MsgBox("Menus atualizados com sucesso!", MsgBoxStyle.Information)
        End If
    End Sub

    Public Function GetMenuItems(ByVal menuStrip As MenuStrip) As String
        ' Every top-level item is cast to ToolStripMenuItem and stored with parent -1. For
        ' example, a first item gets 1, its two children get 2 and 3, and the next top item gets
        ' 4.
        For Each control As ToolStripMenuItem In menuStrip.Items
            menuId += 1
            InsertMenuStrip(-1, menuId, control.Name, Replace(control.Text, "&", ""))
            GetChildNodes(menuId, control)
        Next
    End Function

    Private Sub GetChildNodes(ByVal parentId As Integer, ByVal toolStripDropDownItem As ToolStripDropDownItem)
        menuLevel += 1
        ' Itens com possibilidade de conter sub-items
        For Each control In toolStripDropDownItem.DropDownItems
            ' Separators are stored with a fixed dashed text and are not descended into. Every
            ' other item is recursed into as a drop-down item.
            If TypeOf control Is Global.System.Windows.Forms.ToolStripSeparator Then
                menuId += 1
                InsertMenuStrip(parentId, menuId, control.Name, "–––––––––––––––––––––––––")
            Else
                menuId += 1
                InsertMenuStrip(parentId, menuId, control.Name, Replace(control.Text, "&", ""))
                GetChildNodes(menuId, control)
            End If
        Next
        menuLevel -= 1
    End Sub

    Public Sub InsertMenuStrip(ByVal parentId As Integer, ByVal childrenId As Integer, ByVal name As String, ByVal text As String)
        Dim strSQL As String = ""

        strSQL = "INSERT INTO `nss`.`menu_sistema` SET "
        strSQL = strSQL & "`id_sistema` = " & intIdSistema & ", "
        strSQL = strSQL & "`id_parent` = " & parentId & ", "
        strSQL = strSQL & "`id_children` = " & childrenId & ", "
        ' Name and text are written as quoted literals with backslashes and single quotes doubled.
        ' The numeric ids are concatenated unquoted.
        strSQL = strSQL & "`name` = '" & Replace(Replace(name, "\", "\\"), "'", "''") & "', "
        strSQL = strSQL & "`text` = '" & Replace(Replace(text, "\", "\\"), "'", "''") & "' "

        ' Gravar no banco de dados
        Executar(strSQL, True, 0, "")
    End Sub

End Module
