''' <summary>
''' Holds the program's enumerations as nested types, so callers name them through the class, as in
''' Class_Enum.eStrength. Many members carry explicit numbers that other code relies on.
''' Class_Favourable indexes arrays by eElementNatureType, compares an Integer against ePillarType
''' and branches on eStrength. Members without an explicit number count up from 0, or from one past
''' the previous explicit value.
''' </summary>
Public Class Class_Enum
    ''' <summary>
    ''' Explicit values 0 to 5; none is 0, the value a variable of this type holds before
    ''' assignment.
    ''' </summary>
    Public Enum eBirthDestroy
        none = 0
        BirthElement = 1
        ControlElement = 2
        DrainByTargetElement = 3
        DestroyTargetElement = 4
        DestroyByTargetElement = 5
    End Enum

    Public Enum eChartType
        eType_H = 0
        eType_C = 1
        eType_C_OnlyHeavenStems = 2
        eType_C_OnlyEarthlyBranches = 3
        eType_Title_PLY = 4
    End Enum

    Public Enum eDateComponent
        eDay
        eMonth
        eYear
    End Enum

    Public Enum eDeityDayType
        EntryDay = 0
        GoodDay = 1
    End Enum

    ''' <summary>
    ''' Wood to Water must stay 1 to 5 in a row: Class_Favourable indexes its six-slot count arrays
    ''' by these values and loops For i = 1 To 5, leaving slot 0 for NoElement.
    ''' </summary>
    Public Enum eElementNatureType
        NoElement = 0
        Wood = 1
        Fire = 2
        Earth = 3
        Metal = 4
        Water = 5
    End Enum

    ''' <summary>
    ''' Columns of the name list (see NameList_Read).
    ''' </summary>
    Public Enum eNameListColumn
        ''' <summary>
        ''' Numbering starts at 2; no member takes the value 1.
        ''' </summary>
        Name = 2
        DateofBirth = 3
        TimeofReading = 4
        Gender = 5
    End Enum

    ''' <summary>
    ''' The column whose count is the number of names.
    ''' </summary>
    Public Enum eNameListRow
        Name = 1
    End Enum

    ''' <summary>
    ''' The gender codes that Engine.Init takes.
    ''' </summary>
    Public Enum eGender
        ''' <summary>
        ''' No member is 0, so an unassigned variable of this type matches neither gender.
        ''' </summary>
        Male = 1
        Female = -1
    End Enum

    Public Enum eGenderType
        ''' <summary>
        ''' Same values as eGender, so converting one to the other through its integer keeps the
        ''' gender.
        ''' </summary>
        Male = 1
        Female = -1
    End Enum

    Public Enum eFileType
        eToday = 0
        eNameList = 1
    End Enum

    Public Enum eIncrementalRate
        eRate_None = 0
        eRate_Yearly = 1
        eRate_Monthly = 2
        eRate_Daily = 3
    End Enum

    Public Enum eKuaDirection
        Success
        Health
        Relationship
        PersonalDevelopment
    End Enum

    Public Enum eLanguageType
        eLanguageType_English
        eLanguageType_Chinese
    End Enum


    Public Enum eLifeCycleofTenHeavenlyStem
        NA = 0
        Birth = 1
        Bath = 2
        Attire = 3
        Coming_of_Age = 4
        Prosperity_Peak = 5
        Ageing = 6
        Sickness = 7
        Death = 8
        Grave = 9
        Repose = 10
        Conception = 11
        Nurture = 12
    End Enum

    Public Enum eLifeCycleStrength
        noStrength = 0
        Weak = 1
        Average = 2
        Strong = 3
    End Enum

    Public Enum eLuckPillarParameterType
        Heavenly
        Earthly
        StartingAge
        MaxCount
    End Enum
    Public Enum eOffSetYear
        OffsetYear = 0
        DoNotOffSetYear = 1
    End Enum

    ''' <summary>
    ''' Heavenly is 0 and Earthly 1; Class_Favourable passes Heavenly in both of its counting loops.
    ''' </summary>
    Public Enum ePillarBranchType

        Heavenly

        Earthly

    End Enum
    ''' <summary>
    ''' Values 1 to 4 follow the order hour, day, month, year, the same order ePillarProperty uses.
    ''' </summary>
    Public Enum ePillarLocation
        eHourPillar = 1
        eDayPillar = 2
        eMonthPillar = 3
        eYearPillar = 4
        eHouseofLife = 5
        eHouseofConception = 6
    End Enum
    Public Enum ePillarProperty
        ''' <summary>
        ''' Each branch value is its stem value plus 4 for the same pillar: HeavenStem_Day is 2 and
        ''' EarthlyBranch_Day is 6.
        ''' </summary>
        HeavenStem_Hour = 1
        HeavenStem_Day = 2
        HeavenStem_Month = 3
        HeavenStem_Year = 4
        EarthlyBranch_Hour = 5
        EarthlyBranch_Day = 6
        EarthlyBranch_Month = 7
        EarthlyBranch_Year = 8
    End Enum

    ''' <summary>
    ''' Hidden is 0, Main 1, Total 2; Class_Favourable.GetElementCount compares its Integer argument
    ''' against these and returns 0 for any other number.
    ''' </summary>
    Public Enum ePillarType
        Hidden
        Main
        Total
    End Enum

    Public Enum eProperty
        Year = 1
        Month = 2
        Day = 3
        Hour = 4
        Minute = 5
        GenderType = 6
        TimeZone = 7
        Birthdate = 8
        Birthtime = 9
    End Enum


    Public Enum ePunishmentType
        No_Punishment
        Normal_Clash
        Ungrateful_Punishment
        Bully_Punishment
        Uncivilized_Punishment
        Self_punishment
        Destruction
        Harm_6
    End Enum


    Public Enum eSeasonMarkerType
        eBeginningofSeason
        eEndofSeason
    End Enum


    Public Enum eStars
        No_Star
        Nobleman_Star
        Intelligence_Star
        Heavenly_Virtue_Noble
        Monthly_Virtue_Star
        Sky_Horse
        Solitary_Star
        Lonely_Star
        Sword_Star
        Prosperity_Star
        Flower_of_Romance_Star
        Peach_Blossom_Star
        Shooting_Star
        Mourning_Star
        Crying_Star
        CommonStar
    End Enum

    ''' <summary>
    ''' NoSeason is 0. Class_Favourable lists colours only for Strong or VeryStrong and for Weak or
    ''' VeryWeak, so NoSeason produces no colour entries.
    ''' </summary>
    Public Enum eStrength
        NoSeason
        VeryStrong
        Strong
        Weak
        VeryWeak
    End Enum

    Public Enum eTimeComponent
        eMinute
        eHour
    End Enum
    Public Enum eTransformType
        No_Combination_Found
        Season_Does_Not_Approve
        HiddenStem_Does_Not_Approve
        BranchCombination_Does_Not_Approve
        Neighbour_Stem_Does_Not_Approve
        Combination_Successful
    End Enum

    ''' <summary>
    ''' eFriends has no explicit value, so it is 5, one past eResource.
    ''' </summary>
    Public Enum e10GodsProperty
        eNone = 0
        eOuptut = 1
        eWealth = 2
        ePower = 3
        eResource = 4
        eFriends

    End Enum


    Public Enum e10Gods
        none = 0
        EatingGod = 1
        HurtingOfficer = 2
        IndirectWealth = 3
        DirectWealth = 4
        SevenKilling = 5
        DirectOfficer = 6
        InDirectResource = 7
        DirectResource = 8
        Friends = 9
        RobWealth = 10
    End Enum

    Public Enum e12DeitiesType
        ''' <summary>
        ''' The twelve deities are 1 to 12, with e00_ALL_ENABLED at 0 and e13_ALL_DISABLED at 13 on
        ''' either side.
        ''' </summary>
        e00_ALL_ENABLED = 0
        e01_Establishment = 1
        e02_Removal = 2
        e03_Full = 3
        e04_Balance = 4
        e05_Stability = 5
        e06_Initial = 6
        e07_Destruction = 7
        e08_Danger = 8
        e09_Success = 9
        e10_Harvest = 10
        e11_Opening = 11
        e12_Close = 12
        e13_ALL_DISABLED = 13
    End Enum

End Class
