Module PictureButton
    ''' <summary>
    ''' Gives a picture button its hover and pressed images. Leaving restores the image it had
    ''' before, unless a click has set another one meanwhile.
    ''' </summary>
    Public Sub HookPictureButton(ByVal picture As PictureBox, ByVal moveImage As Image, ByVal downImage As Image)
        Dim resting As Image = picture.Image
        AddHandler picture.MouseEnter, Sub()
                                           resting = picture.Image
                                           picture.Image = moveImage
                                       End Sub
        AddHandler picture.MouseDown, Sub() picture.Image = downImage
        AddHandler picture.MouseUp, Sub()
                                        If picture.Image Is downImage Then picture.Image = moveImage
                                    End Sub
        AddHandler picture.MouseLeave, Sub()
                                           If picture.Image Is moveImage OrElse picture.Image Is downImage Then picture.Image = resting
                                       End Sub
    End Sub
End Module
