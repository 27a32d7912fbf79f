/*
 * Code-behind of a WPF user control; the constructor only loads its XAML.
 */
namespace ESV1.Core.Dialog.View;

using System.Windows.Controls;

public partial class AddWacheView : UserControl
{
    
    public AddWacheView()
    {
        InitializeComponent();
    }
}
