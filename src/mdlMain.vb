' Holds game-wide shared state: the primary screen's working-area size, read once when the module
' initializes, the level starting at 1, a sound flag, and enemy, rocket and score counters.
Option Strict Off
Option Explicit On
Module mdlMain
	Friend myMaxWidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
    Friend myMaxHeight As Integer = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
    Friend myLevel As Integer = 1
	Friend playSound As Boolean = True
	Friend mySpeed As Integer
	Friend myEnemies As Integer
	Friend myRemainEnemies As Integer
	Friend myTotalRockets As Integer
	Friend myTotalScore As Integer
	Friend myLevelScore As Integer
	
End Module
