Public Class colRichTextFormats
End Class

Public Class colRichTextColors
End Class
