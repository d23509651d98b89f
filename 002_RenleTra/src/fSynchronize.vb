Public Class fSynchronize

End Class
