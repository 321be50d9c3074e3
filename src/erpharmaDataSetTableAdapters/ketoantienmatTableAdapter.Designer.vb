Namespace Grid.erpharmaDataSetTableAdapters
    
    '''<summary>
    '''TableAdapter types of the ketoantienmat tables; Form25's TableAdapterManager only holds Nothing in them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ketoantienmatTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
    
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ketoantienmat_thongtinchinhTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
    
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ketoantienmat_thongtinthueTableAdapter
        Inherits Global.System.ComponentModel.Component
    End Class
End Namespace
