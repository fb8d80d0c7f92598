''' <summary>
''' Holds two public, writable fields that any code can read or change; changing the unit string
''' never rescales the stored distance, so both must be updated together.
''' </summary>
Module FNCT_NOISE
    ''' <summary>
    ''' Universal Global Setting for Noise Modeling distance to neighbor
    ''' </summary>
    Public noise_dist As Single = 100
    ''' <summary>
    ''' Universal Global Setting for Noise Modeling Units for the noise_dist variable
    ''' </summary>
    Public noise_dist_us As String = "Feet"
End Module
