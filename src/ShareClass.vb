''' <summary>
''' The program's shared state. Handlers write through one New ShareClass and read through
''' another, so every value is Shared and the last value written is the one every instance sees.
''' </summary>
Public Class ShareClass

    ''' <summary>The active profile's name, the folder under \LLOrganizer that holds its forms.</summary>
    Public Shared SharedValue As String

    ''' <summary>The separator put between the profile folder and a file name in every path.</summary>
    Public Shared BkSlsh As String = "\"

    ''' <summary>The file name of the Life Guard form open in ViewBox.</summary>
    Public Shared LGForm As String

    ''' <summary>LGMessage's check box text, "CheckBox Checked" or "Not Checked".</summary>
    Public Shared LGCheckMark As String

    ''' <summary>The profile chosen in ExportWiZ.</summary>
    Public Shared ExportValue As String

    ''' <summary>The profile name taken by ImportWiz from the chosen folder.</summary>
    Public Shared ImportValue As String

    ''' <summary>Read by btnTbRend_Click.</summary>
    Public Shared InfoText As String

End Class
