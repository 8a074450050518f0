Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so any method in this partial form class can handle the label's events
    ''' through a Handles clause.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label

#Region "Declaração de variáveis"
#End Region

End Class
