' Declares an empty class with chart namespaces imported and explicit declarations required.
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting.Chart
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmGraficoZoom

End Class
