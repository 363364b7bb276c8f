' Maps the XAML namespaces that the views name for Xceed.Wpf.Toolkit and OxyPlot.Wpf onto the
' stand-ins in this assembly.
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/toolkit", "Xceed.Wpf.Toolkit")>
<Assembly: XmlnsDefinition("http://oxyplot.org/wpf", "OxyPlot.Wpf")>
<Assembly: XmlnsDefinition("http://oxyplot.codeplex.com/wpf", "OxyPlot.Wpf")>
