Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Form Designer Declarations "

#Region " Menu Strip "

#End Region

#End Region

End Class
