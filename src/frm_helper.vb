''' <summary>
''' Declares a form class; its body adds no behavior of its own.
''' </summary>
Public Class frm_helper

End Class
