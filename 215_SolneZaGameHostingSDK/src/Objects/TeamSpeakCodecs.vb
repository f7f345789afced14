Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines the TeamSpeak codec support
''' </summary>
<Flags()>
Public Enum TeamSpeakCodecs

    ''' <summary>
    ''' Celp 5.1
    ''' </summary>
    Celp51 = 1

    ''' <summary>
    ''' Celp 6.3
    ''' </summary>
    Celp63 = 2

    ''' <summary>
    ''' GSM 14.8
    ''' </summary>
    GSM148 = 4

    ''' <summary>
    ''' GSM 16.4
    ''' </summary>
    GSM164 = 8

    ''' <summary>
    ''' Windows Celp 5.2
    ''' </summary>
    WindowsCELP52 = 16

    ''' <summary>
    ''' Speex 2.1-50
    ''' </summary>
    SPEEX2150 = 32

    ''' <summary>
    ''' Speex 3.95-0
    ''' </summary>
    SPEEX3950 = 64

    ''' <summary>
    ''' Speex 5.95-0
    ''' </summary>
    SPEEX5950 = 128

    ''' <summary>
    ''' Speex 8.00-0
    ''' </summary>
    SPEEX8000 = 256

    ''' <summary>
    ''' Speex 11.00-0
    ''' </summary>
    SPEEX11000 = 512
    ''' <summary>
    ''' Speex 15.00-0
    ''' </summary>
    SPEEX15000 = 1024

    ''' <summary>
    ''' Speex 18.20-0
    ''' </summary>
    SPEEX18200 = 2048

    ''' <summary>
    ''' Speex 24.60-0
    ''' </summary>
    SPEEX24600 = 4096
End Enum
End Namespace
