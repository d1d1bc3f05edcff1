Partial Public Class GSCommand

    '''<summary>
    '''builder1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents builder1 As Global.ASP.usercontrols_command_line_builder_ascx
End Class
