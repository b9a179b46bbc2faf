Imports System.Windows.Forms
Imports System.Resources
Imports System.Drawing


#Region " Public Global Stuff "

''' <summary>
''' One bit per corner; combined names are sums, e.g. TopLeft_TopRight = 1 + 2 = 3.
''' </summary>
<Flags()> _
Public Enum CornerCurveMode
  None = 0
  TopLeft = 1
  TopRight = 2
  TopLeft_TopRight = 3
  BottomLeft = 4
  TopLeft_BottomLeft = 5
  TopRight_BottomLeft = 6
  TopLeft_TopRight_BottomLeft = 7
  BottomRight = 8
  BottomRight_TopLeft = 9
  BottomRight_TopRight = 10
  BottomRight_TopLeft_TopRight = 11
  BottomRight_BottomLeft = 12
  BottomRight_TopLeft_BottomLeft = 13
  BottomRight_TopRight_BottomLeft = 14
  All = 15
End Enum

''' <summary>
''' Implicit values: None is 4, the directions 0 to 3.
''' </summary>
Public Enum LinearGradientMode
  Horizontal       ' Left to right.
  Vertical         ' Top down.
  ForwardDiagonal  ' Toward lower right.
  BackwardDiagonal ' toward upper right.
  None             ' No gradient. Single color.
End Enum

#End Region
