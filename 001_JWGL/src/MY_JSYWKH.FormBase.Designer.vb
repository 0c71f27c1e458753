Partial Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

End Class
