Namespace My.Resources
    ''' <summary>
    ''' The four-pillar pictures, stems H1 to H10 and branches E1 to E12. The art is missing, so each
    ''' is a blank placeholder image.
    ''' </summary>
    Friend Module Resource_FourPillar
        ''' <summary>
        ''' Each picture is made once, when the module is first used, and every read returns that
        ''' same Bitmap object. Drawing on it or disposing it therefore changes what all later
        ''' readers get.
        ''' </summary>
        Friend ReadOnly Property H1 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H2 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H3 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H4 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H5 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H6 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H7 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H8 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property H9 As Bitmap = New Bitmap(70, 75)
        ''' <summary>
        ''' The stem pictures stop at H10, so each stem number from 1 to 10 has one picture and no
        ''' other number does.
        ''' </summary>
        Friend ReadOnly Property H10 As Bitmap = New Bitmap(70, 75)
        ''' <summary>
        ''' The branch pictures share the stems' 70 by 75 pixel size, so one picture box size fits
        ''' both kinds.
        ''' </summary>
        Friend ReadOnly Property E1 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E2 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E3 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E4 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E5 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E6 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E7 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E8 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E9 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E10 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E11 As Bitmap = New Bitmap(70, 75)
        Friend ReadOnly Property E12 As Bitmap = New Bitmap(70, 75)
    End Module
End Namespace
