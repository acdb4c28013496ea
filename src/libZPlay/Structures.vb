Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing

Namespace libZPlay

#Region "HMS Time"

    ''' <summary>
    ''' A structure used by <see cref="TStreamTime"/> to specify the accurate time with hours, minutes, seconds and milliseconds
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure TStreamHMSTime
        ''' <summary>
        ''' Four 4-byte fields at offsets 0, 4, 8 and 12 make this 16 bytes. TStreamTime embeds it
        ''' at offset 12, so TStreamTime is 28 bytes. That is why TStreamInfo places Description at
        ''' 16 + 28 = 44.
        ''' </summary>
        <FieldOffset(0)>
        Public hour As UInteger

        <FieldOffset(4)>
        Public minute As UInteger

        <FieldOffset(8)>
        Public second As UInteger

        ''' <summary>
        ''' millisecond ends at byte 16. Growing this structure changes TStreamTime's size and
        ''' shifts TStreamInfo.Description.
        ''' </summary>
        <FieldOffset(12)>
        Public millisecond As UInteger
    End Structure

    ''' <summary>
    '''  Structure for specifying time values from the library
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure TStreamTime
        ''' <summary>
        ''' The time in seconds
        ''' </summary>
        <FieldOffset(0)>
        Public sec As UInteger

        ''' <summary>
        ''' The time in milliseconds
        ''' </summary>
        <FieldOffset(4)>
        Public ms As UInteger

        ''' <summary>
        ''' The time in samples
        ''' </summary>
        <FieldOffset(8)>
        Public samples As UInteger

        ''' <summary>
        ''' The time in hms format
        ''' </summary>
        <FieldOffset(12)>
        Public hms As TStreamHMSTime
    End Structure

#End Region

#Region "Stream Info"

    ''' <summary>
    ''' Two unsigned 32-bit counts, 8 bytes in all. The explicit offsets fix the layout the native
    ''' library reads.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure TStreamLoadInfo
        <FieldOffset(0)>
        Public NumberOfBuffers As UInteger

        <FieldOffset(4)>
        Public NumberOfBytes As UInteger
    End Structure

    ''' <summary>
    '''  Structure storing stream info
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)>
    Public Structure TStreamInfo
        ''' <summary>
        '''  Sample rate of the audio data
        ''' </summary>
        <FieldOffset(0)>
        Public SamplingRate As Integer

        ''' <summary>
        ''' Number of channels in the audio data
        ''' </summary>
        <FieldOffset(4)>
        Public ChannelNumber As Integer

        ''' <summary>
        ''' True if the audio is encoded with varying bitrate, false otherwise
        ''' </summary>
        <FieldOffset(8)>
        Public VBR As Boolean

        ''' <summary>
        ''' Bitrate of the audio
        ''' </summary>
        <FieldOffset(12)>
        Public Bitrate As Integer

        ''' <summary>
        '''  Length in milliseconds and also samples
        ''' </summary>
        <FieldOffset(16)>
        Public Length As TStreamTime

        ''' <summary>
        '''  Textual description of stream format and parameters
        ''' </summary>
        <FieldOffset(44)>
        Public Description As String
    End Structure

#End Region

#Region "Wave In/Out"

    ''' <summary>
    ''' Structure storing wave out device info used by <see cref="ZPlay.GetWaveOutDeviceInfo"/>
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)>
    Public Structure TWaveOutInfo
        ''' <summary>
        ''' Manufacturer ID of wave out device
        ''' </summary>
        <FieldOffset(0)>
        Public ManufacturerID As UInteger

        ''' <summary>
        ''' Product ID of wave out device
        ''' </summary>
        <FieldOffset(4)>
        Public ProductID As UInteger

        ''' <summary>
        ''' Driver version
        ''' </summary>
        <FieldOffset(8)>
        Public DriverVersion As UInteger

        ''' <summary>
        ''' Wave formats supported by the wave out device (Combination of <see cref="TWaveOutFormat"/>)
        ''' </summary>
        <FieldOffset(12)>
        Public Formats As UInteger

        ''' <summary>
        ''' Number of channels supported by this device
        ''' </summary>
        <FieldOffset(16)>
        Public Channels As UInteger

        ''' <summary>
        ''' Functionality of the device
        ''' </summary>
        <FieldOffset(20)>
        Public Support As UInteger

        ''' <summary>
        ''' Name of the wave out device
        ''' </summary>
        <FieldOffset(24)>
        Public ProductName As String
    End Structure

    ''' <summary>
    ''' Structure storing wave in device info, used by <see cref="ZPlay.GetWaveInDeviceInfo"/>
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)>
    Public Structure TWaveInInfo
        ''' <summary>
        ''' Manufacturer ID of wave out device
        ''' </summary>
        <FieldOffset(0)>
        Public ManufacturerID As UInteger

        ''' <summary>
        ''' Product ID of wave out device
        ''' </summary>
        <FieldOffset(4)>
        Public ProductID As UInteger

        ''' <summary>
        ''' Driver version
        ''' </summary>
        <FieldOffset(8)>
        Public DriverVersion As UInteger

        ''' <summary>
        ''' Wave formats supported by the wave out device (Combination of <see cref="TWaveOutFormat"/>)
        ''' </summary>
        <FieldOffset(12)>
        Public Formats As UInteger

        ''' <summary>
        ''' Number of channels supported by this device
        ''' </summary>
        <FieldOffset(16)>
        Public Channels As UInteger

        ''' <summary>
        ''' Name of the wave in device
        ''' </summary>
        <FieldOffset(20)>
        Public ProductName As String
    End Structure

#End Region

#Region "ID3 tags"
    ''' <summary>
    ''' Structure storing ID3 tag info with 1 till 4.4 version support
    ''' </summary>
    Public Structure TID3InfoEx
        ''' <summary>
        '''  Title
        ''' </summary>
        Public Title As String

        ''' <summary>
        '''  Artist
        ''' </summary>
        Public Artist As String

        ''' <summary>
        '''  Album
        ''' </summary>
        Public Album As String

        ''' <summary>
        '''  Year of creation
        ''' </summary>
        Public Year As String

        ''' <summary>
        '''  Comment
        ''' </summary>
        Public Comment As String

        ''' <summary>
        '''  Track number
        ''' </summary>
        Public Track As String

        ''' <summary>
        '''  Genre, information only for id3 version 1
        ''' </summary>
        Public Genre As String

        ''' <summary>
        '''  Album Artist, information only for id3 version 2
        ''' </summary>
        Public AlbumArtist As String

        ''' <summary>
        '''  Composer, information only for id3 version 2
        ''' </summary>
        Public Composer As String

        ''' <summary>
        '''  Original Artist, information only for id3 version 2
        ''' </summary>
        Public OriginalArtist As String

        ''' <summary>
        '''  Copyright, information only for id3 version 2
        ''' </summary>
        Public Copyright As String

        ''' <summary>
        '''  URL, information only for id3 version 2
        ''' </summary>
        Public URL As String

        ''' <summary>
        '''  Encoder, information only for id3 version 2
        ''' </summary>
        Public Encoder As String

        ''' <summary>
        '''  Publisher, information only for id3 version 2
        ''' </summary>
        Public Publisher As String

        ''' <summary>
        '''  Beats per minute (BPM), information only for id3 version 2
        ''' </summary>
        Public BPM As Integer

        ''' <summary>
        '''  Picture,information only for id3 version 2
        ''' </summary>
        Public Picture As TID3Picture
    End Structure

    ''' <summary>
    ''' Structure storing id3v2.4 picture
    ''' </summary>
    Public Structure TID3Picture
        ''' <summary>
        '''  True if this picture is available in the file
        ''' </summary>
        Public PicturePresent As Boolean

        ''' <summary>
        '''  Id3 presets
        ''' </summary>
        Public PictureType As Integer

        ''' <summary>
        '''  Description of the picture
        ''' </summary>
        Public Description As String

        ''' <summary>
        '''  A System.Drawing.Bitmap calculated from the bitstream
        ''' </summary>
        Public Bitmap As System.Drawing.Bitmap

        ''' <summary>
        '''  A bitstream of the picture
        ''' </summary>
        Public BitStream As MemoryStream
    End Structure

    ''' <summary>
    '''  Structure storing ID3v1 and ID3v2 information
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)>
    Public Structure TID3Info
        ''' <summary>
        '''  Title
        ''' </summary>
        <FieldOffset(0)>
        Public Title As String

        ''' <summary>
        '''  Artist
        ''' </summary>
        <FieldOffset(4)>
        Public Artist As String

        ''' <summary>
        '''  Album
        ''' </summary>
        <FieldOffset(8)>
        Public Album As String

        ''' <summary>
        '''  Year of creation
        ''' </summary>
        <FieldOffset(12)>
        Public Year As String

        ''' <summary>
        '''  Comment
        ''' </summary>
        <FieldOffset(16)>
        Public Comment As String

        ''' <summary>
        '''  Track number
        ''' </summary>
        <FieldOffset(20)>
        Public Track As String

        ''' <summary>
        '''  Genre
        ''' </summary>
        <FieldOffset(24)>
        Public Genre As String
    End Structure
#End Region

End Namespace
