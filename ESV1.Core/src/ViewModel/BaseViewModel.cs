/*
 * Base for view models: the Title setter raises PropertyChanged on every assignment, even for an
 * unchanged value, and CallerMemberName fills in "Title" as the property name.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace ESV1.Core.ViewModel;

public class BaseViewModel: INotifyPropertyChanged
{
	private string _title;
	public string Title
	{
		get => _title;
		set
		{
			_title = value;

			OnPropertyChanged();
		}
	}

	public BaseViewModel(string title)
	{
		Title = title;
	}

	public event PropertyChangedEventHandler? PropertyChanged;
	protected virtual void OnPropertyChanged([CallerMemberName] string? propertyName = null)
	{
		// The null-conditional call skips raising when no handler is attached, as is the case
		// during the constructor.
		PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
	}
}
