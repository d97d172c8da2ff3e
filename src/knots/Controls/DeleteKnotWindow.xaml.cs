/*
 * Lets the user pick one knot by name and delete it from the main window's knot list. The names
 * come in through the constructor or the Knots property and reach the markup through DataContext.
 * The caller must also set Window before OK is pressed, because OK reads Window.Knots at the
 * selector's index. After each deletion the names are rebuilt from Window.Knots, so the window can
 * stay open for more deletions.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for DeleteKnotWindow.xaml
    /// </summary>
    public partial class DeleteKnotWindow : Window
    {
        private string[] knots;

        private MainWindow wnd = null;

        public string[] Knots { get => knots; set => knots = value; }
        public MainWindow Window { get => wnd; set => wnd = value; }

        public DeleteKnotWindow()
        {
            InitializeComponent();
            DataContext = this;
        }

        public DeleteKnotWindow(string[] knotNames)
        {
            InitializeComponent();
            this.Knots = knotNames;
	    DataContext = this;
        }

        private void CanBtn_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void OKBtn_Click(object sender, RoutedEventArgs e)
        {
            // Shows the failure message when no names are listed or nothing is selected, where
            // SelectedIndex is -1.
            if( Knots.Count() > 0 && Selector.SelectedIndex >= 0)
            {
                Knot k = Window.Knots[Selector.SelectedIndex];
                Window.Knots.Remove(k);
                k.removeKnot();
                // The list follows the main window's knots again, so that the next choice matches
                // its index there.
                Knots = Window.Knots.Select(kn => kn.Name).ToArray();
                Selector.ItemsSource = Knots;
                return;
            }
            MessageBox.Show("Impossible to delete knot");
        }
    }
}
