/*
 * Code-behind for the main window; the constructor only loads its XAML.
 */
using System.Windows;

namespace ESV1.Core;

public partial class MainWindow : Window
{
	public MainWindow()
	{
		InitializeComponent();
	}
}
