''' <summary>
''' This enum is used in javascript. DO NOT CHANGE THIS
''' </summary>
Public Enum BusinessItemTypeJs
  ''' <summary>
  ''' Values follow declaration order, Folder 0 to Filter 3; reordering changes them.
  ''' </summary>
  Folder
  Dimension
  Measure
  Filter
End Enum
