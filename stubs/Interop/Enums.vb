' Stands in for the host API's enumerations (Mindjet.MindManager.Interop): the values the add-in uses.
Namespace Mindjet.MindManager.Interop
    Public Enum MmCustomPropertyFormatType
        mmCustomPropertyFormatTypeText = 0
        mmCustomPropertyFormatTypeInteger
        mmCustomPropertyFormatTypeReal
        mmCustomPropertyFormatTypeCurrency
        mmCustomPropertyFormatTypePercentage
        mmCustomPropertyFormatTypeDate
        mmCustomPropertyFormatTypeTime
        mmCustomPropertyFormatTypeDateAndTime
        mmCustomPropertyFormatTypeBoolean
        mmCustomPropertyFormatTypeList
        mmCustomPropertyFormatTypeFileOrFolderLink
        mmCustomPropertyFormatTypeMultiLineText
        mmCustomPropertyFormatTypeMaskedField
        mmCustomPropertyFormatTypeColor
    End Enum
    Public Enum MmDocumentObjectType
        mmDocumentObjectTypeTopic = 1
        mmDocumentObjectTypeBoundary = 2
    End Enum
    Public Enum MmDataContainerType
        mmDataContainerTypeNone = 0
        mmDataContainerTypeCustomProperties
        mmDataContainerTypeTable
        mmDataContainerTypeCustom
    End Enum
    Public Enum MmDurationUnit
        mmDurationUnitMinute = 1
        mmDurationUnitMinutes = 1
        mmDurationUnitHour
        mmDurationUnitDay
        mmDurationUnitWeek
        mmDurationUnitMonth
    End Enum
    Public Enum MmRange
        mmRangeAllTopics = 1
    End Enum
    Public Enum MmTaskPriority
        mmTaskPriorityNone = 0
        mmTaskPriority1
        mmTaskPriority2
        mmTaskPriority3
        mmTaskPriority4
        mmTaskPriority5
        mmTaskPriority6
        mmTaskPriority7
        mmTaskPriority8
        mmTaskPriority9
    End Enum
    Public Enum MmIconType
        mmIconTypeStock = 1
        mmIconTypeCustom
        mmIconTypeAutomaticTaskComplete
        mmIconTypeAutomaticTaskPriority
    End Enum
    Public Enum MmDependencyType
        mmDependencyFinishToStart = 0
        mmDependencyStartToStart
        mmDependencyFinishToFinish
        mmDependencyStartToFinish
    End Enum
    Public Enum MmDirectory
        mmDirectoryMyMaps = 1
        mmDirectoryTemplates
        mmDirectoryMapParts
        mmDirectoryMacros
    End Enum
    Public Enum MmGraphicType
        mmGraphicTypePng = 1
        mmGraphicTypeBmp
    End Enum
    Public Enum MmCentralTopicGrowthDirection
        mmCentralTopicGrowthDirectionMap = 0
        mmCentralTopicGrowthDirectionRightMap
        mmCentralTopicGrowthDirectionTree
    End Enum
    Public Enum MmDynamicMenu
        mmDynamicMenuContextTopic = 1
        mmDynamicMenuFileSave
    End Enum
    Public Enum MmStandardTopicShape
        mmStandardTopicShapeNone = 0
        mmStandardTopicShapeRoundedRectangle
    End Enum
    Public Enum MmFloatingTopicShape
        mmFloatingTopicShapeNone = 0
    End Enum
    Public Enum MmCalloutTopicShape
        mmCalloutTopicShapeNone = 0
    End Enum
    Public Enum MmStockIcon
        mmStockIconPadlockLocked = 1
    End Enum
    Public Enum MmIteratorPassCriteria
        mmIteratorPassCriteriaAll = 0
    End Enum
    Public Enum MmTopicGrowthDirection
        mmTopicGrowthDirectionAutomatic = 0
    End Enum
    Public Enum MmFileCustomPropertyType
        mmFileCustomPropertyTypeFile = 0
        mmFileCustomPropertyTypeFolder
    End Enum
    Public Enum MmBoundaryShape
        mmBoundaryShapeSummaryShearedElbow = 1
    End Enum
    Public Enum MmEventEnum
        mmEventDocumentSaved = 32
    End Enum
    Public Enum MmEventTime
        mmEventTimeBefore = 1
        mmEventTimeAfter = 2
    End Enum
End Namespace
