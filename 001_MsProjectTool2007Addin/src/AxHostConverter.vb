''' <summary>
''' Gives a command bar button its picture. There is no COM here: the host's Picture takes the
''' Image itself.
''' </summary>
Friend Class AxHostConverter

    Friend Shared Function ImageToPictureDisp(ByVal image As Image) As Object
        Return image
    End Function

End Class
