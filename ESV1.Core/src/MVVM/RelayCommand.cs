namespace ESV1.Core.MVVM;

using System;
using System.Windows.Input;

/// <summary>
/// Command that runs a method without arguments; always executable.
/// </summary>
public class RelayCommand : ICommand
{
    private readonly Action _execute;

    public RelayCommand(Action execute)
    {
        _execute = execute;
    }

    public event EventHandler CanExecuteChanged { add { } remove { } }

    public bool CanExecute(object parameter) => true;

    public void Execute(object parameter) => _execute();
}
