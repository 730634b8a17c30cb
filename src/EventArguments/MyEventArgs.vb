' Event data type that declares nothing beyond what EventArgs provides.
Namespace ZallaLor.ValraVo.EventArguments

Public Class MyEventArgs
    Inherits EventArgs


End Class
End Namespace
