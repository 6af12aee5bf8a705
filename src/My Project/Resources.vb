' The program's pictures: the art is missing, so each one is a blank placeholder.
Namespace My.Resources

    Friend Module Resources
        Friend ReadOnly Reload1, ICO3159, NM_Default, _393, _381, _1388, _50, _1275, excel, Beten As New System.Drawing.Bitmap(16, 16)
    End Module

End Namespace
