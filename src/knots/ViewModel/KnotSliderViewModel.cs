/*
 * Wraps a KnotSliderModel for data binding and raises PropertyChanged with the property's name
 * whenever a setter stores a different value. Value also pushes each change into the attached
 * Knot: it passes the property name and the new value to ConvertProperty, then calls CreatePoints.
 * Knot must therefore be set before Value changes, while Property, Min and Max need no knot.
 */
using Knots.Model;

namespace Knots.ViewModel
{
    public class KnotSliderViewModel : System.ComponentModel.INotifyPropertyChanged
    {
        private KnotSliderModel m_model;
        private Knot knot;

        public Knot Knot
        {
            get => knot; set => knot = value;
        }

        public KnotSliderViewModel()
        {
            m_model = new KnotSliderModel();
        }

        public KnotSliderViewModel(string property, double min, double max, double value)
        {
            m_model = new KnotSliderModel();
            m_model.Property = property;
            m_model.Min = min;
            m_model.Max = max;
            m_model.Value = value;
        }

        public string Property
        {
            get { return m_model.Property; }
            set 
            { 
                if(m_model.Property != value)
                {
                    m_model.Property = value;
                    InvokePropertyChanged("Property");
                }
            }
        }
        public double Min
        {
            get { return m_model.Min; }
            set 
            { 
                if(m_model.Min != value)
                {
                    m_model.Min = value;
                    InvokePropertyChanged("Min");
                }
            }
        }
        public double Max
        {
            get { return m_model.Max; }
            set 
            { 
                if(m_model.Max != value)
                {
                    m_model.Max = value;
                    InvokePropertyChanged("Max");
                }
            }
        }
        public double Value
        {
            get { return m_model.Value; }
            set 
            { 
                // An equal value returns at once, without notifying or touching the knot, so
                // setting the same slider value again does no work.
                if(m_model.Value != value)
                {
                    m_model.Value = value;
                    InvokePropertyChanged("Value");
                    // The notification goes out before the knot is updated. ConvertProperty gets
                    // the stored name, so Property "P" with Value 3 passes ("P", 3).
                    Knot.ConvertProperty(m_model.Property, m_model.Value);
                    knot.CreatePoints();
                }
            }
        }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// PropertyChanged is read once into a local, so a handler list that empties after the null
        /// check is never invoked as null.
        /// </summary>
        private void InvokePropertyChanged(string propertyName)
        {
            System.ComponentModel.PropertyChangedEventArgs arg = new System.ComponentModel.PropertyChangedEventArgs(propertyName);
            System.ComponentModel.PropertyChangedEventHandler handler = PropertyChanged;

            if (handler != null)
            {
                handler(this, arg);
            }
        }
    }
}
