/* Stand-in for wgc2.dll, the Navionics chart SDK behind NavionicsWrapper (entry points nv2xxx).
 * The vendor's chart engine is not here: no chart is loaded and every call answers 0 ("nothing",
 * "not loaded", "not valid"), leaving all output arguments as the caller passed them. So
 * nv2LoadEChart/nv2LoadCatridge never accept a card serial, and the Navionics mode reports that
 * no chart can be shown. Every entry point returns int in the real library as well. */

#define NV2(n) int nv2##n(void) { return 0; }

NV2(100) NV2(110) NV2(130) NV2(131) NV2(143) NV2(144) NV2(200)
NV2(300) NV2(301) NV2(303) NV2(306) NV2(307) NV2(308) NV2(310) NV2(311) NV2(312) NV2(314) NV2(315)
NV2(317) NV2(320) NV2(321) NV2(330) NV2(332) NV2(336) NV2(337) NV2(338) NV2(339) NV2(340) NV2(341)
NV2(342) NV2(343) NV2(344) NV2(355) NV2(356) NV2(357) NV2(360) NV2(361) NV2(364) NV2(365) NV2(367)
NV2(368) NV2(370) NV2(373) NV2(404) NV2(412) NV2(413)
