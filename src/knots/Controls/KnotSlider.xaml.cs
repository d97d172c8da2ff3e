/*
 * User control for one named numeric property of a knot, backed by a KnotSliderViewModel that is
 * its DataContext. The constructors give the view model its name, range and start value. The
 * control's Knot is copied into the view model again on every slider change, just before the new
 * value is stored, so a Knot set after construction still reaches the view model in time.
 */
using Knots.Model;
using Knots.ViewModel;
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for KnotSlider.xaml
    /// </summary>
    public partial class KnotSlider : UserControl
    {
        private KnotSliderViewModel model;
        private Knot knot;

        public KnotSliderViewModel Model { get => model; set => model = value; }
        public Knot Knot { get => knot; set => knot = value; }

        public KnotSlider()
        {
            InitializeComponent();
            this.Model = new KnotSliderViewModel();
            this.Model.Knot = Knot;
            this.DataContext = this.Model;
        }

        public KnotSlider(string name, double min, double max, double value)
        {
            InitializeComponent();
            this.Model = new KnotSliderViewModel(name, min, max, value);
            this.Model.Knot = Knot;
            this.DataContext = this.Model;
        }
        
        private void PropSlider_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            this.Model.Knot = Knot;
            model.Value = ((Slider)sender).Value;
        }
    }
}
