''' <summary>
''' A window that shows one picture: the layout charts and the credits. Their art is missing, so
''' the picture is a blank placeholder.
''' </summary>
Public Class picture_form

End Class
