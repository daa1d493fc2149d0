Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handler methods bind to this panel's events via Handles clauses.
    ''' </summary>
    Friend WithEvents panel12 As System.Windows.Forms.Panel

End Class
