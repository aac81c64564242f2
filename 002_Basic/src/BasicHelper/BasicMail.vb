Namespace BasicHelper
''' <summary>
''' Has no members, so it adds nothing beyond what Object provides.
''' </summary>
Public Class BasicMail
End Class
End Namespace
