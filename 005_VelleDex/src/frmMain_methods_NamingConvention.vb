Imports RenleTro
Imports RenleTro.Digi.Watchport
Imports Omega
Imports Omega.Daq
Imports System.IO.Ports

Partial Public Class frmMain




End Class
