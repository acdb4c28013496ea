Namespace libZPlay

    ''' <summary>
    '''  Specifies the method used for tempo detection
    ''' </summary>
    Public Enum TBPMDetectionMethod As Integer
        ''' <summary>
        ''' search sharp peaks of sound pressure and assumes them to be beats
        ''' </summary>
        dmPeaks = 0

        ''' <summary>
        ''' search repeating patterns in sound pressure and also checks corelation of accents
        ''' </summary>
        dmAutoCorrelation = 1
    End Enum

    ''' <summary>
    '''  Specifies a callback message
    ''' </summary>
    Public Delegate Function TCallbackFunc(objptr As UInteger, user_data As Integer, msg As TCallbackMessage, param1 As UInteger, param2 As UInteger) As Integer

    ''' <summary>
    '''  Specifies the messages that the library sends to a TCallbackFunc
    ''' </summary>
    Public Enum TCallbackMessage As Integer
        MsgStopAsync = &H1
        MsgPlayAsync = &H2
        MsgEnterLoopAsync = &H4
        MsgExitLoopAsync = &H8
        MsgEnterVolumeSlideAsync = &H10
        MsgExitVolumeSlideAsync = &H20
        MsgStreamBufferDoneAsync = &H40
        MsgStreamNeedMoreDataAsync = &H80
        MsgNextSongAsync = &H100
        MsgStop = &H10000
        MsgPlay = &H20000
        MsgEnterLoop = &H40000
        MsgExitLoop = &H80000
        MsgEnterVolumeSlide = &H100000
        MsgExitVolumeSlide = &H200000
        MsgStreamBufferDone = &H400000
        MsgStreamNeedMoreData = &H800000
        MsgNextSong = &H1000000
        MsgWaveBuffer = &H2000000
    End Enum

    ''' <summary>
    '''  Defines possible start and end positions for stream seeking
    ''' </summary>
    Public Enum TSeekMethod As Integer
        ''' <summary>
        '''  Beginning, smStart can be only used as <b>start pos</b>, not as <b>end pos</b>
        ''' </summary>
        smFromBeginning = &H1

        ''' <summary>
        '''  End of file, smEnd can only be used as <b>end pos</b>, not as <b>start pos</b>
        ''' </summary>
        smFromEnd = &H2

        ''' <summary>
        '''  Current playback position, can only be used as <b>start pos</b>
        ''' </summary>
        smFromCurrentForward = &H4

        ''' <summary>
        ''' Seeks backward from the current position. The values are single bits handed to the
        ''' native library as they are, so they must not be renumbered.
        ''' </summary>
        smFromCurrentBackward = &H8
    End Enum

    ''' <summary>
    '''  Specifies the ID for the setting for <see cref="ZPlay.GetSettings"/> and <see cref="ZPlay.SetSettings"/>
    ''' </summary>
    Public Enum TSettingID As Integer
        ''' <summary>
        '''  This setting is device-dependant and will (probably) change in future versions, there fore its use is not recommended.
        ''' </summary>
        sidWaveBufferSize = 1

        ''' <summary>
        '''  Accurate undetermined length computation (+- 5 seconds) if != 0. accurate length computation (1 sec) if >= 2
        ''' </summary>
        sidAccurateLength = 2

        ''' <summary>
        '''  Accurate seek (1 sec) if != 0
        ''' </summary>
        sidAccurateSeek = 3

        ''' <summary>
        '''  Samplerate for PCM stream
        ''' </summary>
        sidSamplerate = 4

        ''' <summary>
        '''  Number of channels for PCM stream
        ''' </summary>
        sidChannelNumber = 5

        ''' <summary>
        '''  Bits per sample for PCM stream
        ''' </summary>
        sidBitPerSample = 6

        ''' <summary>
        '''  Big endian audio samples if != 0
        ''' </summary>
        sidBigEndian = 7
    End Enum

    ''' <summary>
    '''  Specifies stream file format
    ''' </summary>
    Public Enum TStreamFormat As Integer
        ''' <summary>
        ''' Open unknown stream for automatic detection of stream format
        ''' </summary>
        sfUnknown = 0

        ''' <summary>
        ''' MPEG 1/2/2.5 Layer2,3 stream
        ''' </summary>
        sfMp3 = 1

        ''' <summary>
        ''' Ogg vorbis stream
        ''' </summary>
        sfOgg = 2

        ''' <summary>
        ''' Wave PCM stream
        ''' </summary>
        sfWav = 3

        ''' <summary>
        ''' PCM stream
        ''' </summary>
        sfPCM = 4

        ''' <summary>
        ''' Native FLAC stream
        ''' </summary>
        sfFLAC = 5

        ''' <summary>
        ''' Compressed FLAC stream in an Ogg container
        ''' </summary>
        sfFLACOgg = 6

        ''' <summary>
        ''' Dolby Digital AC-3 stream
        ''' </summary>
        sfAC3 = 7

        ''' <summary>
        ''' Advanced Audio Coding (AAC), Audio Data Transport Stream (ADTS) stream
        ''' </summary>
        sfAacADTS = 8

        ''' <summary>
        ''' Explicit values are the library's own codes. That is why sfAutodetect is &amp;H3E8
        ''' (1000) and does not follow on from 9.
        ''' </summary>
        sfWaveIn = 9

        ''' <summary>
        ''' Try to detect stream format
        ''' </summary>
        sfAutodetect = &H3E8
    End Enum

    '''<summary>
    ''' Specifies the time format for the seek methods etc.
    '''</summary>
    Public Enum TTimeFormat As UInteger
        ''' <summary>
        ''' Each format is a separate bit. TStreamTime carries one field per format: sec, ms,
        ''' samples and hms.
        ''' </summary>
        tfMillisecond = &H1
        tfSecond = &H2
        tfHMS = &H4
        tfSamples = &H8
    End Enum

End Namespace

''' <summary>
''' Specifies the info to retrieve from stream using GetStreamInfo
''' </summary>
Public Enum InfoKind As UInteger
    ''' <summary>
    ''' This MediaInfo enum sits outside the libZPlay namespace. Name is 0 and each later member
    ''' adds one, so Max comes to 8, one past HowTo (7). Inserting a member shifts every value after
    ''' it.
    ''' </summary>
    Name = 0
    Text = (Name + 1)
    Measure = (Text + 1)
    Options = (Measure + 1)
    NameText = (Options + 1)
    MeasureText = (NameText + 1)
    Info = (MeasureText + 1)
    HowTo = (Info + 1)
    Max = (HowTo + 1)
End Enum

''' <summary>
''' Specifies the MediaInfo StreamKind
''' </summary>
Public Enum StreamKind As UInteger
    ''' <summary>
    ''' As with InfoKind, members count up from General = 0, giving Menu 6 and Max 7.
    ''' </summary>
    General = 0
    Visual = (General + 1)
    Audio = (Visual + 1)
    Text = (Audio + 1)
    Chapters = (Text + 1)
    Image = (Chapters + 1)
    Menu = (Image + 1)
    Max = (Menu + 1)
End Enum

''' <summary>
''' Specifies the MediaInfo InfoOptions
''' </summary>
Public Enum InfoOptions As UInteger
    ''' <summary>
    ''' Unlike the two enums above, these values are written out, so Max = 4 does not move if
    ''' members are reordered.
    ''' </summary>
    ShowInInform = 0
    Reserved = 1
    ShowInSupported = 2
    TypeOfValue = 3
    Max = 4
End Enum

Namespace libZPlay

    ''' <summary>
    ''' Specifies the FFT window function used by FFTGraph
    ''' </summary>
    Public Enum TFFTWindow As Integer
        ''' <summary>
        ''' Rectangular window types are obtained by multiplying a signal by a time-limited pulse. The temporal response is poor at all frequencies but the frequency response is ideal
        ''' </summary>
        fwRectangular = 1

        ''' <summary>
        ''' Hamming window
        ''' </summary>
        fwHamming = 2

        ''' <summary>
        ''' Hann window
        ''' </summary>
        fwHann = 3

        ''' <summary>
        ''' Cosine window
        ''' </summary>
        fwCosine = 4

        ''' <summary>
        ''' Lanczos window
        ''' </summary>
        fwLanczos = 5

        ''' <summary>
        ''' Bartlett window
        ''' </summary>
        fwBartlett = 6

        ''' <summary>
        ''' Triangular window
        ''' </summary>
        fwTriangular = 7

        ''' <summary>
        ''' Gauss window
        ''' </summary>
        fwGauss = 8

        ''' <summary>
        ''' Bartlett-Hann window
        ''' </summary>
        fwBartlettHann = 9

        ''' <summary>
        ''' Blackman window
        ''' </summary>
        fwBlackman = 10

        ''' <summary>
        ''' Nuttall window
        ''' </summary>
        fwNuttall = 11

        ''' <summary>
        ''' Blackman-Harris window
        ''' </summary>
        fwBlackmanHarris = 12

        ''' <summary>
        ''' Blackman-Nuttall window
        ''' </summary>
        fwBlackmanNuttall = 13

        ''' <summary>
        ''' Crosses zero at all integer values of the sample -- coefficients in frequency domain beyond the bandwidth of the window are thus zero, allowing for correct measurement of the amplitude of any sine wave with arbitrary phase and integer cycles in the filter passband
        ''' </summary>
        fwFlatTop = 14
    End Enum

    ''' <summary>
    ''' Specifies the type of graph FFTGraph will draw
    ''' </summary>
    Public Enum TFFTGraphType As Integer
        ''' <summary>
        ''' Draw left channel above and right channel below
        ''' </summary>
        gtLinesLeftOnTop = 0

        ''' <summary>
        ''' Draw right channel above and left channel below
        ''' </summary>
        gtLinesRightOnTop = 1

        ''' <summary>
        ''' Draw left channel above and right channel below
        ''' </summary>
        gtAreaLeftOnTop = 2

        ''' <summary>
        ''' Draw right channel above and left channel below
        ''' </summary>
        gtAreaRightOnTop = 3

        ''' <summary>
        ''' Draw left channel above and right channel below
        ''' </summary>
        gtBarsLeftOnTop = 4

        ''' <summary>
        ''' Draw right channel above and left channel below
        ''' </summary>
        gtBarsRightOnTop = 5

        ''' <summary>
        ''' Draw spectrum
        ''' </summary>
        gtSpectrum = 6
    End Enum

    ''' <summary>
    ''' Defines the style of the horizontal scale, mostly used by FFTGraph
    ''' </summary>
    Public Enum TFFTGraphHorizontalScale As Integer
        ''' <summary>
        ''' Logarithmic scale used for element sets (like the keys of a piano) that increase or decrease logarithmically
        ''' </summary>
        gsLogarithmic = 0

        ''' <summary>
        ''' Linear scale used for element sets (like the light of a pocketlamp) that increase or decrease linearly
        ''' </summary>
        gsLinear = 1
    End Enum

    ''' <summary>
    '''  Defines the size of a frequency graph
    ''' </summary>
    Public Enum TFFTGraphSize As Integer
        ''' <summary>
        ''' Minimum width of a fft graph
        ''' </summary>
        FFTGraphMinWidth = 100

        ''' <summary>
        ''' Minimum height of a fft graph
        ''' </summary>
        FFTGraphMinHeight = 60
    End Enum

    ''' <summary>
    '''  Specifies the id3version
    ''' </summary>
    Public Enum TID3Version As Integer
        ''' <summary>
        '''  Specifies the id3 version 1 container
        ''' </summary>
        id3Version1 = 1
        ''' <summary>
        '''  Specifies the id3 version 2 container
        ''' </summary>
        id3Version2 = 2
    End Enum

    ''' <summary>
    ''' Specifies the Max value allowed when specifying a wave out channel
    ''' </summary>
    Public Enum TWaveInMapper As UInteger
        ''' <summary>
        ''' &amp;HFFFFFFFFUI is UInteger.MaxValue (4294967295), the 32-bit pattern of -1. Without
        ''' the UI suffix the literal would be Integer -1 and would not fit this UInteger enum.
        ''' </summary>
        WaveInWaveMapper = &HFFFFFFFFUI
    End Enum

    ''' <summary>
    ''' Specifies the available formats a wave out device supports used in TWaveOutInfo
    ''' </summary>
    Public Enum TWaveOutFormat As UInteger
        ''' <summary>
        ''' Bit flags read from TWaveOutInfo.Formats. Bits 0-3 are 11 kHz, 4-7 are 22 kHz and 8-11
        ''' are 44 kHz. Each group runs 8-bit mono, 8-bit stereo, 16-bit mono, 16-bit stereo. For
        ''' example, Formats = &amp;H880 means 22 kHz and 44 kHz 16-bit stereo only.
        ''' </summary>
        format_invalid = 0
        format_11khz_8bit_mono = 1
        format_11khz_8bit_stereo = 2
        format_11khz_16bit_mono = 4
        format_11khz_16bit_stereo = 8

        format_22khz_8bit_mono = &H10
        format_22khz_8bit_stereo = &H20
        format_22khz_16bit_mono = &H40
        format_22khz_16bit_stereo = &H80

        format_44khz_8bit_mono = &H100
        format_44khz_8bit_stereo = &H200
        format_44khz_16bit_mono = &H400
        format_44khz_16bit_stereo = &H800
    End Enum

    ''' <summary>
    ''' Specifies the available functionality a wave out device had, used in TWaveOutInfo
    ''' </summary>
    Public Enum TWaveOutFunctionality As UInteger
        ''' <summary>
        ''' Bit flags read from TWaveOutInfo.Support. For example, Support = &amp;H0C means volume
        ''' control with separate left and right volume.
        ''' </summary>
        supportPitchControl = &H1
        supportPlaybackRateControl = &H2
        supportVolumeControl = &H4
        supportSeparateLeftRightVolume = &H8
        supportSync = &H10
        supportSampleAccuratePosition = &H20
        supportDirectSound = &H40
    End Enum

    ''' <summary>
    ''' Specifies the Max value allowed when specifying a wave out channel
    ''' </summary>
    Public Enum TWaveOutMapper As UInteger
        ''' <summary>
        ''' Same value as TWaveInMapper.WaveInWaveMapper, here used for output devices.
        ''' </summary>
        WaveOutWaveMapper = &HFFFFFFFFUI
    End Enum

End Namespace
