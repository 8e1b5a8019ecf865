Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

End Class
