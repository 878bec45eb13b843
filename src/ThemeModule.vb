''' <summary>
''' Colours and choices of the new design (Frm_main). GetNewDesign and Dialog_colorPicker fill them.
''' </summary>
Public Module ThemeModule
    Public colorDark As Color
    Public colorLight As Color
    Public colorSecondary As Color
    ''' <summary>Id of the user's theme; 1 when SettingProgram has none.</summary>
    Public ColorId As Integer = 1
    ''' <summary>True while Dialog_colorPicker is open.</summary>
    Public colorPicker As Boolean = False
    ''' <summary>True when the user works with the new design.</summary>
    Public NewDesign As Boolean = False
End Module
