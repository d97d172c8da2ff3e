/*
 * Plain data for one slider: the property name, its allowed range and the current value.
 */
using System;

namespace Knots.Model
{
    public class KnotSliderModel
    {
        public String Property { get; set; }
        public double Min { get; set; }
        public double Max { get; set; }
        public double Value { get; set; } 
    }
}
