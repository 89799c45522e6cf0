/*
 * Fades between two colours step by step. The constructor turns speed into a timer interval and
 * per-step channel increments, and GetNextColor advances one step per call with fractional float
 * accumulation. GetIsFading turns false on the step that lands exactly on the target.
 */
using System;

namespace altaVio.Graphics
{
    public class ColorFading
    {
        private int _timerInterval;
        private bool _isFading;
        private int _dimCountRed;
        private int _dimCountGreen;
        private int _dimCountBlue;
        private int _dimDistCount;
        private float _dimDivisor = 1f;
        private Color _newColor;

        private float _actualValueRed;
        private float _actualValueGreen;
        private float _actualValueBlue;

        public ColorFading(Color oldColor, Color newColor, int speed)
        {
            _isFading = true;

            _actualValueRed = oldColor.Red;
            _actualValueGreen = oldColor.Green;
            _actualValueBlue = oldColor.Blue;

            _newColor = newColor;

            var divideColorBy = 0;

            // The interval shrinks as speed rises and has a floor of 50. When it is raised to 50,
            // divideColorBy scales the step size up and the step count down by the same factor to
            // keep the overall pace. For example, speed 240 gives 22, so divideColorBy is 2.
            _timerInterval = 3 * (255 - speed) / 2;
            
            if (_timerInterval < 50)
            {
                divideColorBy = 50 / Math.Max(_timerInterval, 1);
                _timerInterval = 50;
            }
            else
            {
                divideColorBy = 1;
            }

            var diffRed = Math.Abs(oldColor.Red - newColor.Red);
            var diffGreen = Math.Abs(oldColor.Green - newColor.Green);
            var diffBlue = Math.Abs(oldColor.Blue - newColor.Blue);

            var maxDifference = Math.Max(Math.Max(diffRed, diffGreen), diffBlue);

            // The step count follows the channel with the largest change. A maximum difference of
            // 200 with divideColorBy 2 gives 100 steps.
            _dimDistCount = Math.Abs(maxDifference / divideColorBy);

            // With no difference, the increments stay 0 and the divisor stays 1, so the first
            // GetNextColor call jumps to the target and ends the fade.
            if (maxDifference != 0)
            {
                _dimDivisor = maxDifference;
                _dimCountRed = (newColor.Red - oldColor.Red) * divideColorBy;
                _dimCountGreen = (newColor.Green - oldColor.Green) * divideColorBy;
                _dimCountBlue = (newColor.Blue - oldColor.Blue) * divideColorBy;
            }
            else
            {
                _dimCountRed = 0;
                _dimCountGreen = 0;
                _dimCountBlue = 0;
            }
        }

        public int GetTimerInterval()
        {
            return _timerInterval;
        }

        public bool GetIsFading()
        {
            return _isFading;
        }

        public Color GetNextColor()
        {
            // The channel with the largest change moves by divideColorBy per call, and the others
            // move proportionally.
            _actualValueRed += _dimCountRed / _dimDivisor;
            _actualValueGreen += _dimCountGreen / _dimDivisor;
            _actualValueBlue += _dimCountBlue / _dimDivisor;

            _dimDistCount--;

            // The last step snaps to the target exactly to discard float rounding. The other steps
            // are clamped to 0..255 so the byte casts stay in range.
            if (_dimDistCount <= 0)
            {
                _actualValueRed = _newColor.Red;
                _actualValueGreen = _newColor.Green;
                _actualValueBlue = _newColor.Blue;

                _isFading = false;
            }
            else
            {
                _actualValueRed = Clamp(_actualValueRed, 0, 255);
                _actualValueGreen = Clamp(_actualValueGreen, 0, 255);
                _actualValueBlue = Clamp(_actualValueBlue, 0, 255);
            }

            return new Color(
                (byte)Math.Round(_actualValueRed),
                (byte)Math.Round(_actualValueGreen), 
                (byte)Math.Round(_actualValueBlue),
                (byte)255);
        }

        private static float Clamp(float value, float min, float max)
        {
            return (value < min) ? min : (value > max) ? max : value;
        }
    }
}
