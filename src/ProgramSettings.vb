' Typed wrappers over keys in the ini store. Each getter reads a key and, if the value is missing
' or not usable, writes a default and reads it back, so the file fills itself in on first use.
' Boolean flags live in the Settings section and pass only the exact strings "True" or "False";
' anything else is overwritten with "False". Text values live in the Other section, where only a
' blank entry triggers a default such as a folder under the startup path or "50" for volume.
' Setters write straight through, except the start-with-Windows flag, which is stored only after
' AddDelStartup returns "0".
Namespace intoradio
Public Class ProgramSettings

    ''' <summary>
    ''' Reading this property never touches the startup entry, only the stored flag.
    ''' </summary>
    Public Shared Property RunWithWinEnabled() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "RunWithWin")
            ' Only these two spellings pass. A value such as "1" or a blank entry falls to the
            ' else branch and is reset to "False", so Convert.ToBoolean only receives a value
            ' after it has passed this check or been reset.
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "RunWithWin"))
            Else
                ' Returns what the ini reads back after the write rather than the literal, so the
                ' result is what the file now holds.
                Functions.ini.WriteValue("Settings", "RunWithWin", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "RunWithWin"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim returnValue As String
            ' Registers or removes the startup entry under the name "IntoRadio", pointing at the
            ' running executable's path.
            If value = True Then
                returnValue = AddDelStartup("IntoRadio", Application.ExecutablePath, True)
            Else
                returnValue = AddDelStartup("IntoRadio", Application.ExecutablePath, False)
            End If

            ' The flag is saved only when AddDelStartup returns "0". With any other result the ini
            ' keeps its old value, so the getter still reports the previous state.
            If returnValue = "0" Then
                Functions.ini.WriteValue("Settings", "RunWithWin", value.ToString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same default-to-False steps: a missing or malformed Minimized entry is rewritten
    ''' as "False" before being returned.
    ''' </summary>
    Public Shared Property StartMinimized() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "Minimized")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "Minimized"))
            Else
                Functions.ini.WriteValue("Settings", "Minimized", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "Minimized"))
            End If
        End Get
        Set(ByVal value As Boolean)
            ' value.ToString writes "True" or "False", the exact spellings the getter accepts.
            Functions.ini.WriteValue("Settings", "Minimized", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' AutoUpdateCheck and AutoUpdateInstall are separate keys that each default to "False" on
    ''' their own; nothing here ties one to the other.
    ''' </summary>
    Public Shared Property AutoUpdateCheck() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "AutoUpdateCheck")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoUpdateCheck"))
            Else
                Functions.ini.WriteValue("Settings", "AutoUpdateCheck", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoUpdateCheck"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "AutoUpdateCheck", value.ToString)
        End Set
    End Property

    Public Shared Property AutoUpdateInstall() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "AutoUpdateInstall")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoUpdateInstall"))
            Else
                Functions.ini.WriteValue("Settings", "AutoUpdateInstall", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoUpdateInstall"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "AutoUpdateInstall", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Stored under AutoImportMusic; an unset or malformed entry reads as False and is written back
    ''' that way.
    ''' </summary>
    Public Shared Property AutoImportMusic() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "AutoImportMusic")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoImportMusic"))
            Else
                Functions.ini.WriteValue("Settings", "AutoImportMusic", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoImportMusic"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "AutoImportMusic", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter must use the same key string. Changing it in only one place would make
    ''' the getter find a blank entry and reset it to False.
    ''' </summary>
    Public Shared Property AutoPlayLastetMusic() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "AutoPlayLastetMusic")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoPlayLastetMusic"))
            Else
                Functions.ini.WriteValue("Settings", "AutoPlayLastetMusic", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "AutoPlayLastetMusic"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "AutoPlayLastetMusic", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Stored as RandomMusic; the getter writes "False" whenever the entry is anything other than
    ''' "True" or "False".
    ''' </summary>
    Public Shared Property RandomMusic() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "RandomMusic")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "RandomMusic"))
            Else
                Functions.ini.WriteValue("Settings", "RandomMusic", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "RandomMusic"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "RandomMusic", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' YoutubePause and YoutubeKliens follow the same read, check and default-to-False steps. Each
    ''' getter may write to the ini, so reading a setting can change the file.
    ''' </summary>
    Public Shared Property YoutubePause() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "YoutubePause")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "YoutubePause"))
            Else
                Functions.ini.WriteValue("Settings", "YoutubePause", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "YoutubePause"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "YoutubePause", value.ToString)
        End Set
    End Property

    Public Shared Property YoutubeKliens() As Boolean
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Settings", "YoutubeKliens")
            If returnString = "True" Or returnString = "False" Then
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "YoutubeKliens"))
            Else
                Functions.ini.WriteValue("Settings", "YoutubeKliens", "False")
                Return Convert.ToBoolean(Functions.ini.ReadValue("Settings", "YoutubeKliens"))
            End If
        End Get
        Set(ByVal value As Boolean)
            Functions.ini.WriteValue("Settings", "YoutubeKliens", value.ToString)
        End Set
    End Property

#Region "Other Settings"

    ''' <summary>
    ''' The default is built from Application.StartupPath plus "\RadioSaveMusic", for example
    ''' C:\App\RadioSaveMusic when the program runs from C:\App. The folder itself is not created
    ''' here.
    ''' </summary>
    Public Shared Property RadioSaveFolder() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "RadioSaveFolder")
            ' Unlike the flags, any nonblank text is accepted as it is, with no check that the
            ' path exists.
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "RadioSaveFolder")
            Else
                Functions.ini.WriteValue("Other", "RadioSaveFolder", Application.StartupPath & "\" & "RadioSaveMusic")
                Return Functions.ini.ReadValue("Other", "RadioSaveFolder")
            End If
        End Get
        Set(ByVal value As String)
            ' Writing a blank value makes the next read restore the default folder.
            Functions.ini.WriteValue("Other", "RadioSaveFolder", value)
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string, so callers must parse it. The default "50" is written when the entry is
    ''' blank, and any nonblank text, numeric or not, is returned unchanged.
    ''' </summary>
    Public Shared Property Volume() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "Volume")
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "Volume")
            Else
                Functions.ini.WriteValue("Other", "Volume", "50")
                Return Functions.ini.ReadValue("Other", "Volume")
            End If
        End Get
        Set(ByVal value As String)
            Functions.ini.WriteValue("Other", "Volume", value)
        End Set
    End Property

    ''' <summary>
    ''' The default here is itself blank, so a blank entry is rewritten as blank on every read and
    ''' the getter returns the value the ini reads back.
    ''' </summary>
    Public Shared Property LastMusicLoad() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "LastMusicLoad")
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "LastMusicLoad")
            Else
                Functions.ini.WriteValue("Other", "LastMusicLoad", "")
                Return Functions.ini.ReadValue("Other", "LastMusicLoad")
            End If
        End Get
        Set(ByVal value As String)
            Functions.ini.WriteValue("Other", "LastMusicLoad", value)
        End Set
    End Property

    ''' <summary>
    ''' Starts at "1" when blank. The getter only supplies the default and does not increment it, so
    ''' any counting is left to callers through the setter.
    ''' </summary>
    Public Shared Property RadioRecordNumber() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "RadioRecordNumber")
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "RadioRecordNumber")
            Else
                Functions.ini.WriteValue("Other", "RadioRecordNumber", "1")
                Return Functions.ini.ReadValue("Other", "RadioRecordNumber")
            End If
        End Get
        Set(ByVal value As String)
            Functions.ini.WriteValue("Other", "RadioRecordNumber", value)
        End Set
    End Property

    ''' <summary>
    ''' A blank entry is replaced with a fixed default name; any other text is returned unchanged.
    ''' </summary>
    Public Shared Property YouTubeMelyikPause() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "YouTubeMelyikPause")
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "YouTubeMelyikPause")
            Else
                Functions.ini.WriteValue("Other", "YouTubeMelyikPause", "iexplore")
                Return Functions.ini.ReadValue("Other", "YouTubeMelyikPause")
            End If
        End Get
        Set(ByVal value As String)
            Functions.ini.WriteValue("Other", "YouTubeMelyikPause", value)
        End Set
    End Property

    ''' <summary>
    ''' A blank entry is replaced by the "YouTubeMusic" folder under the startup folder.
    ''' </summary>
    Public Shared Property YoutubeSaveFolder() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "YoutubeSaveFolder")
            ' Any nonblank value, including a path that no longer exists, is returned as stored.
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "YoutubeSaveFolder")
            Else
                Functions.ini.WriteValue("Other", "YoutubeSaveFolder", Application.StartupPath & "\" & "YouTubeMusic")
                Return Functions.ini.ReadValue("Other", "YoutubeSaveFolder")
            End If
        End Get
        Set(ByVal value As String)
            Functions.ini.WriteValue("Other", "YoutubeSaveFolder", value)
        End Set
    End Property

    ''' <summary>
    ''' The search address that the Keresés page puts the query after. A blank entry resets to the
    ''' search engine's own address.
    ''' </summary>
    Public Shared Property GoogleSearch() As String
        Get
            Dim returnString As String
            returnString = ini.ReadValue("Other", "GoogleSearch")
            ' A custom address is used verbatim, so it must end where the query text goes, as the
            ' default does with "q=".
            If returnString <> "" Then
                Return Functions.ini.ReadValue("Other", "GoogleSearch")
            Else
                Functions.ini.WriteValue("Other", "GoogleSearch", "https://www.google.hu/search?q=")
                Return Functions.ini.ReadValue("Other", "GoogleSearch")
            End If
        End Get
        Set(ByVal value As String)
            ' Saving a blank string resets the address to the default on the next read.
            Functions.ini.WriteValue("Other", "GoogleSearch", value)
        End Set
    End Property


#End Region

End Class 'end class
End Namespace
