/*
 * WPF dialog window whose OnOk and OnAbort set DialogResult; WPF then closes a ShowDialog window
 * and returns that value.
 */
namespace ESV1.Core.Dialog;

using System.Windows;

public partial class BaseDialogWindow : Window
{
    public BaseDialogWindow()
    {
        
        this.InitializeComponent();
	}

    public void OnOk(object sender, System.EventArgs e)
    {
        this.DialogResult = true;
    }

    public void OnAbort(object sender, System.EventArgs e)
    {
        this.DialogResult = false;
    }
}
