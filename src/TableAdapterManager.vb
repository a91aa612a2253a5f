' The table adapter manager that frmGestioneKit's designer sets up for StickerDB_ForniDataSet.

Namespace StickerDB_ForniDataSetTableAdapters

    ''' <summary>
    ''' Holds the dataset's table adapter and its update settings, as the form designer sets them.
    ''' frmGestioneKit saves through GestionaleKitTableAdapter.Update directly.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        ''' <summary>Order in which added, changed and deleted rows are written.</summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum

        Public Property UpdateOrder() As UpdateOrderOption

        Public Property GestionaleKitTableAdapter() As GestionaleKitTableAdapter

        Public Property BackupDataSetBeforeUpdate() As Boolean
    End Class
End Namespace
