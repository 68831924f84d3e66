' Provides one shared clsIDFUDT instance that any code in this assembly can use.
Option Strict Off
Option Explicit On
Imports cw5IDFUDT

Module UpgradeSupport
	Friend IDFReader As New clsIDFUDT()
End Module
