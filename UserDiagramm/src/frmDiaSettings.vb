Partial Class frmDiaSettings

End Class
