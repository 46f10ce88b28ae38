''' <summary>
''' Declares the application class, which adds no members or handlers here.
''' </summary>
Class App
End Class
