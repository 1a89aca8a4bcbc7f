/* Stand-in for TVNRtL32.dll, whose export #4 (GetMap, cBitmap.vb) decodes the encrypted
 * header words of the program's own TGF3/TGF4 chart tiles. The scheme is the vendor's and is not
 * reproduced: the call fails by clearing the word, so the tile header reads as a 0 x 0 image and
 * cTGFLoader refuses the tile, while plain BMP tiles never come here.
 * Mono resolves the ordinal name "#4" through the <dllentry> in elvelix.dllmap.config.txt. */
#include <stdint.h>

void GetMap(uint64_t *value) { if (value) *value = 0; }
