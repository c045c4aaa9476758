Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' Member names are the XML text. Bracketed names such as [DO] and [IN] escape Visual Basic
    ''' keywords; the brackets are not part of the name, so [DO] is written as DO. Integer values
    ''' follow declaration order (AF is 0, DE is 2), so map to or from other country enums by name.
    ''' A code not listed here makes deserialization throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum CountryType2
        
        '''<comentarios/>
        AF
        
        '''<comentarios/>
        AL
        
        '''<comentarios/>
        DE
        
        '''<comentarios/>
        AD
        
        '''<comentarios/>
        AO
        
        '''<comentarios/>
        AI
        
        '''<comentarios/>
        AQ
        
        '''<comentarios/>
        AG
        
        '''<comentarios/>
        SA
        
        '''<comentarios/>
        DZ
        
        '''<comentarios/>
        AR
        
        '''<comentarios/>
        AM
        
        '''<comentarios/>
        AW
        
        '''<comentarios/>
        AU
        
        '''<comentarios/>
        AT
        
        '''<comentarios/>
        AZ
        
        '''<comentarios/>
        BS
        
        '''<comentarios/>
        BH
        
        '''<comentarios/>
        BD
        
        '''<comentarios/>
        BB
        
        '''<comentarios/>
        BE
        
        '''<comentarios/>
        BZ
        
        '''<comentarios/>
        BJ
        
        '''<comentarios/>
        BM
        
        '''<comentarios/>
        BY
        
        '''<comentarios/>
        BO
        
        '''<comentarios/>
        BA
        
        '''<comentarios/>
        BW
        
        '''<comentarios/>
        BV
        
        '''<comentarios/>
        BR
        
        '''<comentarios/>
        BN
        
        '''<comentarios/>
        BG
        
        '''<comentarios/>
        BF
        
        '''<comentarios/>
        BI
        
        '''<comentarios/>
        BT
        
        '''<comentarios/>
        CV
        
        '''<comentarios/>
        KY
        
        '''<comentarios/>
        KH
        
        '''<comentarios/>
        CM
        
        '''<comentarios/>
        CA
        
        '''<comentarios/>
        CF
        
        '''<comentarios/>
        CC
        
        '''<comentarios/>
        CO
        
        '''<comentarios/>
        KM
        
        '''<comentarios/>
        CG
        
        '''<comentarios/>
        CD
        
        '''<comentarios/>
        CK
        
        '''<comentarios/>
        KP
        
        '''<comentarios/>
        KR
        
        '''<comentarios/>
        CI
        
        '''<comentarios/>
        CR
        
        '''<comentarios/>
        HR
        
        '''<comentarios/>
        CU
        
        '''<comentarios/>
        TD
        
        '''<comentarios/>
        CZ
        
        '''<comentarios/>
        CL
        
        '''<comentarios/>
        CN
        
        '''<comentarios/>
        CY
        
        '''<comentarios/>
        CW
        
        '''<comentarios/>
        DK
        
        '''<comentarios/>
        DM
        
        '''<comentarios/>
        [DO]
        
        '''<comentarios/>
        EC
        
        '''<comentarios/>
        EG
        
        '''<comentarios/>
        AE
        
        '''<comentarios/>
        ER
        
        '''<comentarios/>
        SK
        
        '''<comentarios/>
        SI
        
        '''<comentarios/>
        ES
        
        '''<comentarios/>
        US
        
        '''<comentarios/>
        EE
        
        '''<comentarios/>
        ET
        
        '''<comentarios/>
        FO
        
        '''<comentarios/>
        PH
        
        '''<comentarios/>
        FI
        
        '''<comentarios/>
        FJ
        
        '''<comentarios/>
        FR
        
        '''<comentarios/>
        GA
        
        '''<comentarios/>
        GM
        
        '''<comentarios/>
        GE
        
        '''<comentarios/>
        GS
        
        '''<comentarios/>
        GH
        
        '''<comentarios/>
        GI
        
        '''<comentarios/>
        GD
        
        '''<comentarios/>
        GR
        
        '''<comentarios/>
        GL
        
        '''<comentarios/>
        GU
        
        '''<comentarios/>
        GT
        
        '''<comentarios/>
        GG
        
        '''<comentarios/>
        GN
        
        '''<comentarios/>
        GQ
        
        '''<comentarios/>
        GW
        
        '''<comentarios/>
        GY
        
        '''<comentarios/>
        HT
        
        '''<comentarios/>
        HM
        
        '''<comentarios/>
        HN
        
        '''<comentarios/>
        HK
        
        '''<comentarios/>
        HU
        
        '''<comentarios/>
        [IN]
        
        '''<comentarios/>
        ID
        
        '''<comentarios/>
        IR
        
        '''<comentarios/>
        IQ
        
        '''<comentarios/>
        IE
        
        '''<comentarios/>
        IM
        
        '''<comentarios/>
        [IS]
        
        '''<comentarios/>
        IL
        
        '''<comentarios/>
        IT
        
        '''<comentarios/>
        JM
        
        '''<comentarios/>
        JP
        
        '''<comentarios/>
        JE
        
        '''<comentarios/>
        JO
        
        '''<comentarios/>
        KZ
        
        '''<comentarios/>
        KE
        
        '''<comentarios/>
        KG
        
        '''<comentarios/>
        KI
        
        '''<comentarios/>
        KW
        
        '''<comentarios/>
        LA
        
        '''<comentarios/>
        LS
        
        '''<comentarios/>
        LV
        
        '''<comentarios/>
        LB
        
        '''<comentarios/>
        LR
        
        '''<comentarios/>
        LY
        
        '''<comentarios/>
        LI
        
        '''<comentarios/>
        LT
        
        '''<comentarios/>
        LU
        
        '''<comentarios/>
        XG
        
        '''<comentarios/>
        MO
        
        '''<comentarios/>
        MK
        
        '''<comentarios/>
        MG
        
        '''<comentarios/>
        MY
        
        '''<comentarios/>
        MW
        
        '''<comentarios/>
        MV
        
        '''<comentarios/>
        ML
        
        '''<comentarios/>
        MT
        
        '''<comentarios/>
        FK
        
        '''<comentarios/>
        MP
        
        '''<comentarios/>
        MA
        
        '''<comentarios/>
        MH
        
        '''<comentarios/>
        MU
        
        '''<comentarios/>
        MR
        
        '''<comentarios/>
        YT
        
        '''<comentarios/>
        UM
        
        '''<comentarios/>
        MX
        
        '''<comentarios/>
        FM
        
        '''<comentarios/>
        MD
        
        '''<comentarios/>
        MC
        
        '''<comentarios/>
        MN
        
        '''<comentarios/>
        [ME]
        
        '''<comentarios/>
        MS
        
        '''<comentarios/>
        MZ
        
        '''<comentarios/>
        MM
        
        '''<comentarios/>
        NA
        
        '''<comentarios/>
        NR
        
        '''<comentarios/>
        CX
        
        '''<comentarios/>
        NP
        
        '''<comentarios/>
        NI
        
        '''<comentarios/>
        NE
        
        '''<comentarios/>
        NG
        
        '''<comentarios/>
        NU
        
        '''<comentarios/>
        NF
        
        '''<comentarios/>
        [NO]
        
        '''<comentarios/>
        NC
        
        '''<comentarios/>
        NZ
        
        '''<comentarios/>
        IO
        
        '''<comentarios/>
        OM
        
        '''<comentarios/>
        NL
        
        '''<comentarios/>
        BQ
        
        '''<comentarios/>
        PK
        
        '''<comentarios/>
        PW
        
        '''<comentarios/>
        PA
        
        '''<comentarios/>
        PG
        
        '''<comentarios/>
        PY
        
        '''<comentarios/>
        PE
        
        '''<comentarios/>
        PN
        
        '''<comentarios/>
        PF
        
        '''<comentarios/>
        PL
        
        '''<comentarios/>
        PT
        
        '''<comentarios/>
        PR
        
        '''<comentarios/>
        QA
        
        '''<comentarios/>
        GB
        
        '''<comentarios/>
        RW
        
        '''<comentarios/>
        RO
        
        '''<comentarios/>
        RU
        
        '''<comentarios/>
        SB
        
        '''<comentarios/>
        SV
        
        '''<comentarios/>
        WS
        
        '''<comentarios/>
        [AS]
        
        '''<comentarios/>
        KN
        
        '''<comentarios/>
        SM
        
        '''<comentarios/>
        SX
        
        '''<comentarios/>
        PM
        
        '''<comentarios/>
        VC
        
        '''<comentarios/>
        SH
        
        '''<comentarios/>
        LC
        
        '''<comentarios/>
        ST
        
        '''<comentarios/>
        SN
        
        '''<comentarios/>
        RS
        
        '''<comentarios/>
        SC
        
        '''<comentarios/>
        SL
        
        '''<comentarios/>
        SG
        
        '''<comentarios/>
        SY
        
        '''<comentarios/>
        SO
        
        '''<comentarios/>
        LK
        
        '''<comentarios/>
        SZ
        
        '''<comentarios/>
        ZA
        
        '''<comentarios/>
        SD
        
        '''<comentarios/>
        SS
        
        '''<comentarios/>
        SE
        
        '''<comentarios/>
        CH
        
        '''<comentarios/>
        SR
        
        '''<comentarios/>
        TH
        
        '''<comentarios/>
        TW
        
        '''<comentarios/>
        TZ
        
        '''<comentarios/>
        TJ
        
        '''<comentarios/>
        PS
        
        '''<comentarios/>
        TF
        
        '''<comentarios/>
        TL
        
        '''<comentarios/>
        TG
        
        '''<comentarios/>
        TK
        
        '''<comentarios/>
        [TO]
        
        '''<comentarios/>
        TT
        
        '''<comentarios/>
        TN
        
        '''<comentarios/>
        TC
        
        '''<comentarios/>
        TM
        
        '''<comentarios/>
        TR
        
        '''<comentarios/>
        TV
        
        '''<comentarios/>
        UA
        
        '''<comentarios/>
        UG
        
        '''<comentarios/>
        UY
        
        '''<comentarios/>
        UZ
        
        '''<comentarios/>
        VU
        
        '''<comentarios/>
        VA
        
        '''<comentarios/>
        VE
        
        '''<comentarios/>
        VN
        
        '''<comentarios/>
        VG
        
        '''<comentarios/>
        VI
        
        '''<comentarios/>
        WF
        
        '''<comentarios/>
        YE
        
        '''<comentarios/>
        DJ
        
        '''<comentarios/>
        ZM
        
        '''<comentarios/>
        ZW
        
        '''<comentarios/>
        QU
        
        '''<comentarios/>
        XB
        
        '''<comentarios/>
        XU
        
        '''<comentarios/>
        XN
    End Enum
End Namespace
