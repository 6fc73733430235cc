''' <summary>
''' Holds one firmware package as a plain serializable data record, with no logic of its own. Each
''' of six components has a tag, a byte image and a timestamp. There are six checksum strings, a
''' package date and a release-notes string. Callers fill everything through public properties, and
''' none of the properties validate or link values to each other. Because the class is marked
''' Serializable, its private fields form the stored shape: renaming, retyping or removing one
''' changes what serialized data can be read back.
''' </summary>
<Serializable()> Public Class FirmwareRelease7890
    ''' <summary>
    ''' Six component tags, set to empty strings by the constructor so a fresh instance never
    ''' returns Nothing from them.
    ''' </summary>
    Private tagFPGA As String
    Private tagMMON As String
    Private tagOHANA As String
    Private tagALS As String
    Private tagROMLDR As String
    Private tagUNITABLE As String
    ''' <summary>
    ''' Timestamps are never set in the constructor, so until assigned each holds the Date default,
    ''' midnight on 1 January of year 1, not Nothing.
    ''' </summary>
    Private PackageTimeStamp As Date
    Private FpgaTimeStamp As Date
    Private MMonTimeStamp As Date
    Private AppTimeStamp As Date
    Private AlsTimeStamp As Date
    Private BootTimeStamp As Date
    Private UnicodeTimeStamp As Date
    ''' <summary>
    ''' Component images stay Nothing until a setter runs, so callers must check for Nothing before
    ''' reading Length or indexing.
    ''' </summary>
    Private binFPGA() As Byte
    Private binMMON() As Byte
    Private binOHANA() As Byte
    Private binALS() As Byte
    Private binROMLDR() As Byte
    Private binUNITABLE() As Byte
    ''' <summary>
    ''' Checksums are kept as free-form strings, and no code here computes or checks them against
    ''' the byte images.
    ''' </summary>
    Private csFPGA As String
    Private csApp As String
    Private csAls As String
    Private csBoot As String
    Private csUni As String
    Private csMmon As String
    ''' <summary>
    ''' Release notes start empty, like the tags and checksums.
    ''' </summary>
    Private relNotes As String

    ''' <summary>
    ''' Initializes only the string fields; byte arrays and dates keep their language defaults, so
    ''' an unfilled instance serializes with empty strings, null arrays and minimum dates.
    ''' </summary>
    Public Sub New()
        tagFPGA = ""
        tagMMON = ""
        tagOHANA = ""
        tagALS = ""
        tagROMLDR = ""
        tagUNITABLE = ""
        csFPGA = ""
        csApp = ""
        csAls = ""
        csBoot = ""
        csUni = ""
        csMmon = ""
        relNotes = ""
    End Sub
    ''' <summary>
    ''' Tag setters store whatever they get, including Nothing, so the constructor's empty-string
    ''' start does not stop a later Nothing.
    ''' </summary>
    Public Property FPGAtag() As String
        Get
            Return tagFPGA
        End Get
        Set(ByVal value As String)
            tagFPGA = value
        End Set
    End Property
    Public Property MMONtag() As String
        Get
            Return tagMMON
        End Get
        Set(ByVal value As String)
            tagMMON = value
        End Set
    End Property
    Public Property OHANAtag() As String
        Get
            Return tagOHANA
        End Get
        Set(ByVal value As String)
            tagOHANA = value
        End Set
    End Property
    Public Property ALStag() As String
        Get
            Return tagALS
        End Get
        Set(ByVal value As String)
            tagALS = value
        End Set
    End Property
    Public Property ROMLDRtag() As String
        Get
            Return tagROMLDR
        End Get
        Set(ByVal value As String)
            tagROMLDR = value
        End Set
    End Property
    Public Property UNITABLEtag() As String
        Get
            Return tagUNITABLE
        End Get
        Set(ByVal value As String)
            tagUNITABLE = value
        End Set
    End Property
    ''' <summary>
    ''' Package-level date, backed by the PackageTimeStamp field rather than one named after this
    ''' property, so serialized data stores it under that field name.
    ''' </summary>
    Public Property ReleaseDate() As Date
        Get
            Return PackageTimeStamp
        End Get
        Set(ByVal value As Date)
            PackageTimeStamp = value
        End Set
    End Property
    Public Property FPGADate() As Date
        Get
            Return FpgaTimeStamp
        End Get
        Set(ByVal value As Date)
            FpgaTimeStamp = value
        End Set
    End Property
    Public Property MMONDate() As Date
        Get
            Return MMonTimeStamp
        End Get
        Set(ByVal value As Date)
            MMonTimeStamp = value
        End Set
    End Property
    Public Property AppDate() As Date
        Get
            Return AppTimeStamp
        End Get
        Set(ByVal value As Date)
            AppTimeStamp = value
        End Set
    End Property
    Public Property AlsDate() As Date
        Get
            Return AlsTimeStamp
        End Get
        Set(ByVal value As Date)
            AlsTimeStamp = value
        End Set
    End Property
    Public Property BootDate() As Date
        Get
            Return BootTimeStamp
        End Get
        Set(ByVal value As Date)
            BootTimeStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the UnicodeTimeStamp field, whose name differs from both the property and the
    ''' matching tag and image fields.
    ''' </summary>
    Public Property UnitableDate() As Date
        Get
            Return UnicodeTimeStamp
        End Get
        Set(ByVal value As Date)
            UnicodeTimeStamp = value
        End Set
    End Property
    ''' <summary>
    ''' Getter and setter pass the array reference through without copying, so changes to the array
    ''' made by the caller after set or get show up inside this instance.
    ''' </summary>
    Public Property FPGAbin() As Byte()
        Get
            Return binFPGA
        End Get
        Set(ByVal value As Byte())
            binFPGA = value
        End Set
    End Property
    Public Property MMONbin() As Byte()
        Get
            Return binMMON
        End Get
        Set(ByVal value As Byte())
            binMMON = value
        End Set
    End Property
    Public Property OHANAbin() As Byte()
        Get
            Return binOHANA
        End Get
        Set(ByVal value As Byte())
            binOHANA = value
        End Set
    End Property
    Public Property ALSbin() As Byte()
        Get
            Return binALS
        End Get
        Set(ByVal value As Byte())
            binALS = value
        End Set
    End Property
    Public Property ROMLDRbin() As Byte()
        Get
            Return binROMLDR
        End Get
        Set(ByVal value As Byte())
            binROMLDR = value
        End Set
    End Property
    Public Property UNITABLEbin() As Byte()
        Get
            Return binUNITABLE
        End Get
        Set(ByVal value As Byte())
            binUNITABLE = value
        End Set
    End Property
    ''' <summary>
    ''' No checksum property rejects Nothing or checks the format.
    ''' </summary>
    Public Property FPGAChecksum() As String
        Get
            Return csFPGA
        End Get
        Set(ByVal value As String)
            csFPGA = value
        End Set
    End Property
    Public Property appChecksum() As String
        Get
            Return csApp
        End Get
        Set(ByVal value As String)
            csApp = value
        End Set
    End Property
    Public Property alsChecksum() As String
        Get
            Return csAls
        End Get
        Set(ByVal value As String)
            csAls = value
        End Set
    End Property
    Public Property BootChecksum() As String
        Get
            Return csBoot
        End Get
        Set(ByVal value As String)
            csBoot = value
        End Set
    End Property
    Public Property UniChecksum() As String
        Get
            Return csUni
        End Get
        Set(ByVal value As String)
            csUni = value
        End Set
    End Property
    Public Property MmonChecksum() As String
        Get
            Return csMmon
        End Get
        Set(ByVal value As String)
            csMmon = value
        End Set
    End Property
    ''' <summary>
    ''' Free-text notes, stored and returned unchanged.
    ''' </summary>
    Public Property releaseNotes() As String
        Get
            Return relNotes
        End Get
        Set(ByVal value As String)
            relNotes = value
        End Set
    End Property


End Class
