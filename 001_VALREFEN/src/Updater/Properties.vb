Namespace Updater
''' <summary>
''' The images that the forms use. The art is missing, so each is a blank placeholder bitmap of the size
''' that its name or its picture box gives.
''' </summary>
Class Properties
    Friend Shared ReadOnly Property icon_information_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_success_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_warning_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_error_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_downloading_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_scheduled_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property icon_refresh_16 As Bitmap = New Bitmap(16, 16)
    Friend Shared ReadOnly Property throbber_grey_128 As Bitmap = New Bitmap(128, 128)
    Friend Shared ReadOnly Property VALREFEN_Logo_Home As Bitmap = New Bitmap(135, 50)
    Friend Shared ReadOnly Property EvnoDex___Colour As Bitmap = New Bitmap(184, 81)
End Class
End Namespace
