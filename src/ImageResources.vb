''' <summary>
''' The pictures of the main window: each is a blank placeholder, one instance each.
''' </summary>
Friend Module ImageResources

    Public ReadOnly Property csv As Image = New Bitmap(16, 16)
    Public ReadOnly Property dbase As Image = New Bitmap(16, 16)
    Public ReadOnly Property folder_16_h As Image = New Bitmap(16, 16)
    Public ReadOnly Property add_16_net_h As Image = New Bitmap(16, 16)
    Public ReadOnly Property green_smiley As Image = New Bitmap(16, 16)
    Public ReadOnly Property connection_header As Image = New Bitmap(16, 16)
    Public ReadOnly Property close_button As Image = New Bitmap(16, 16)
    Public ReadOnly Property start_button As Image = New Bitmap(16, 16)
    Public ReadOnly Property IdleImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property ActiveImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property UpdateImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property TimerOffImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property TimerOnImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property ExpiryOffImage As Image = New Bitmap(16, 16)
    Public ReadOnly Property ExpiryOnImage As Image = New Bitmap(16, 16)

End Module
