/*
 * Checks the phase codes: A gives 1, BC gives 6 and ABC gives 7, which fits A=1, B=2, C=4 added
 * per letter (2 + 4 = 6), and an unknown X falls back to 7.
 */
using Xunit;

namespace SYBELIA.Tests
{
    public class GlobalsTests
    {
        [Fact]
        public void PhaseLetterToNumber_maps_phase_letters_and_defaults_to_three_phase()
        {
            Assert.Equal("1", mdl_GIS_EA_Globals.PhaseLetterToNumber("A"));
            Assert.Equal("6", mdl_GIS_EA_Globals.PhaseLetterToNumber("BC"));
            Assert.Equal("7", mdl_GIS_EA_Globals.PhaseLetterToNumber("ABC"));
            Assert.Equal("7", mdl_GIS_EA_Globals.PhaseLetterToNumber("X"));
        }
    }
}
