' Groups the program's enumerations as nested types of one class, so each is reached as
' CEnumDefine followed by its name. Members with the same name in different enums, such as Fax or
' None, do not clash.
Namespace Common

    Public Class CEnumDefine
        '●Unitタイプ
        Enum UnitType
            Metric
            Inch
            InchFraction
        End Enum

        '●認証サーバータイプ [AuthServerType_]
        Enum AuthServerType
            ActiveDirectory
            Ntlm
            Ntlmv2
            Nds
            Ldap
            NdsOverTcpIp
        End Enum

        '●FaxMarketAreaType
        Enum FaxMarketAreaType
            ''' <summary>
            ''' The codes are in alphabetical order, and JP is currently 18. Inserting a new code in
            ''' that order shifts the number of every later code.
            ''' </summary>
            AR
            AT
            AU
            BE
            BR
            CA
            CH
            CN
            DE
            DK
            ES
            EU
            FI
            FR
            GB
            HK
            IE
            IT
            JP
            KR
            MY
            NL
            NO
            NZ
            OT
            PL
            PT
            SA
            SE
            SG
            TW
            US
            ZA
        End Enum

        '●SendGroupType
        Enum SendGroupType
            Scan
            Fax
            DoNotCare
        End Enum

        '●SendModeType
        Enum SendModeType
            ''' <summary>
            ''' NotRegistered is 10 here but 4 in EEditFlag; the two are separate types, and their
            ''' values do not carry across.
            ''' </summary>
            Email
            Ftp
            Smb
            Fax
            Box
            Ifax
            Abbr
            GroupAbbr
            UniversalSend
            None
            NotRegistered
            BoxBody
            BoxFiery
            SipFax
            IPAddressFax
            WebDav
        End Enum

        '●NumericType
        Enum NumericType
            FrameErase
            CenterErase
            PaperSize
            StampOverlay
        End Enum

        '●FoolsCapType
        Enum FoolsCapType
            Fls1
            Fls2
            Fls3
            Fls4
            Fls5
            Fls6
            None
        End Enum

        '●MarketAreaType
        Enum MarketAreaType
            Japan
            NorthAmerica
            Europe
        End Enum

        '●TargetModelType
        Enum TargetModelType
            Monochrome
            Color
        End Enum

        '●EEditFlag
        Enum EEditFlag
            Modified
            Appended
            Deleted
            Registered
            NotRegistered
            OnError
            OnErrorDuplicate
        End Enum
    End Class

End Namespace
