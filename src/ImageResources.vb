Namespace Global

    ''' <summary>
    ''' The program's pictures. The first commit holds no art, so each is a blank placeholder
    ''' under the name the designers use.
    ''' </summary>
    Partial Public NotInheritable Class ImageResources

        ''' <summary>
        ''' Every call builds a new 16 by 16 bitmap, so each property below and each picture in
        ''' My.Resources holds its own object rather than one shared image, and disposing one leaves
        ''' the others usable. The Bitmap(width, height) constructor uses the 32-bit ARGB pixel
        ''' format.
        ''' </summary>
        Public Shared Function Blank() As Bitmap
            Return New Bitmap(16, 16)
        End Function

    ''' <summary>
    ''' Shared read-only auto-properties are set once, when the class's shared members are first
    ''' used, so every later read of a name returns that same bitmap for the life of the program,
    ''' and anything that disposes it breaks later reads. A Visual Basic name cannot begin with a
    ''' digit, which is why these numeric names carry a leading underscore.
    ''' </summary>
    Public Shared ReadOnly Property _1277778310_direction_11 As Bitmap = Blank()
    Public Shared ReadOnly Property _1277936119_system_save As Bitmap = Blank()
    Public Shared ReadOnly Property _1277980742_system_emblem As Bitmap = Blank()
    ''' <summary>
    ''' _14, _1end and _44 follow the same rule, since the underscore alone makes each name legal.
    ''' </summary>
    Public Shared ReadOnly Property _14 As Bitmap = Blank()
    Public Shared ReadOnly Property _1end As Bitmap = Blank()
    Public Shared ReadOnly Property _44 As Bitmap = Blank()
    Public Shared ReadOnly Property AddImage As Bitmap = Blank()
    Public Shared ReadOnly Property Alarm As Bitmap = Blank()
    Public Shared ReadOnly Property arrow_down As Bitmap = Blank()
    Public Shared ReadOnly Property Back As Bitmap = Blank()
    Public Shared ReadOnly Property Bataql As Bitmap = Blank()
    Public Shared ReadOnly Property binoculars_24x24 As Bitmap = Blank()
    Public Shared ReadOnly Property button_ok As Bitmap = Blank()
    Public Shared ReadOnly Property Calculator As Bitmap = Blank()
    Public Shared ReadOnly Property clock As Bitmap = Blank()
    Public Shared ReadOnly Property Delete As Bitmap = Blank()
    Public Shared ReadOnly Property DeleteImage As Bitmap = Blank()
    Public Shared ReadOnly Property dll_smile As Bitmap = Blank()
    Public Shared ReadOnly Property edit As Bitmap = Blank()
    ''' <summary>
    ''' Exit is a reserved word in Visual Basic, so the brackets are needed to declare a property
    ''' under this name.
    ''' </summary>
    Public Shared ReadOnly Property [exit] As Bitmap = Blank()
    Public Shared ReadOnly Property Find As Bitmap = Blank()
    Public Shared ReadOnly Property FindHS As Bitmap = Blank()
    Public Shared ReadOnly Property flecha_abajo As Bitmap = Blank()
    Public Shared ReadOnly Property flecha_arriba As Bitmap = Blank()
    Public Shared ReadOnly Property Forward As Bitmap = Blank()
    Public Shared ReadOnly Property guardar As Bitmap = Blank()
    Public Shared ReadOnly Property IData As Bitmap = Blank()
    Public Shared ReadOnly Property Im3 As Bitmap = Blank()
    Public Shared ReadOnly Property imgPkAdd As Bitmap = Blank()
    Public Shared ReadOnly Property imgPrint As Bitmap = Blank()
    Public Shared ReadOnly Property Inbox As Bitmap = Blank()
    Public Shared ReadOnly Property INews As Bitmap = Blank()
    Public Shared ReadOnly Property Last As Bitmap = Blank()
    Public Shared ReadOnly Property MinuteChart As Bitmap = Blank()
    Public Shared ReadOnly Property money1 As Bitmap = Blank()
    Public Shared ReadOnly Property mz As Bitmap = Blank()
    Public Shared ReadOnly Property nj As Bitmap = Blank()
    Public Shared ReadOnly Property nl As Bitmap = Blank()
    Public Shared ReadOnly Property ny As Bitmap = Blank()
    Public Shared ReadOnly Property Offer As Bitmap = Blank()
    Public Shared ReadOnly Property out As Bitmap = Blank()
    Public Shared ReadOnly Property Picture3 As Bitmap = Blank()
    Public Shared ReadOnly Property Playback002 As Bitmap = Blank()
    Public Shared ReadOnly Property Prev As Bitmap = Blank()
    ''' <summary>
    ''' Names such as Refresh, reload and recargar, or save and guardar, are separate properties and
    ''' so separate bitmap objects, even though each is the same blank image.
    ''' </summary>
    Public Shared ReadOnly Property recargar As Bitmap = Blank()
    Public Shared ReadOnly Property Recycle As Bitmap = Blank()
    Public Shared ReadOnly Property Refresh As Bitmap = Blank()
    Public Shared ReadOnly Property reload As Bitmap = Blank()
    Public Shared ReadOnly Property save As Bitmap = Blank()
    Public Shared ReadOnly Property Sms As Bitmap = Blank()
    Public Shared ReadOnly Property Sound32 As Bitmap = Blank()
    Public Shared ReadOnly Property Ticker As Bitmap = Blank()
    Public Shared ReadOnly Property Uninstall As Bitmap = Blank()

    End Class

End Namespace
