Option Strict Off
Option Explicit On 

Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmRcvData
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart20()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRcvData))
        Me.vasRcvData_Sheet1.Rows.Get(76).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(77).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(78).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(79).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(80).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(81).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(82).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(83).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(84).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(85).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(86).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(87).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(88).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(89).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(90).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(91).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(92).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(93).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(94).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(95).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(96).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(97).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(98).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(99).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(100).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(101).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(102).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(103).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(104).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(105).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(106).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(107).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(108).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(109).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(110).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(111).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(112).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(113).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(114).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(115).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(116).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(117).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(118).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(119).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(120).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(121).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(122).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(123).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(124).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(125).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(126).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(127).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(128).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(129).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(130).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(131).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(132).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(133).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(134).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(135).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(136).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(137).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(138).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(139).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(140).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(141).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(142).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(143).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(144).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(145).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(146).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(147).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(148).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(149).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(150).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(151).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(152).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(153).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(154).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(155).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(156).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(157).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(158).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(159).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(160).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(161).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(162).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(163).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(164).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(165).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(166).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(167).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(168).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(169).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(170).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(171).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(172).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(173).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(174).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(175).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(176).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(177).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(178).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(179).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(180).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(181).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(182).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(183).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(184).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(185).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(186).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(187).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(188).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(189).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(190).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(191).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(192).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(193).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(194).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(195).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(196).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(197).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(198).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(199).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(200).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(201).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(202).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(203).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(204).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(205).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(206).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(207).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(208).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(209).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(210).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(211).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(212).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(213).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(214).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(215).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(216).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(217).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(218).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(219).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(220).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(221).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(222).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(223).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(224).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(225).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(226).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(227).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(228).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(229).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(230).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(231).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(232).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(233).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(234).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(235).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(236).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(237).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(238).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(239).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(240).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(241).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(242).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(243).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(244).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(245).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(246).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(247).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(248).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(249).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(250).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(251).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(252).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(253).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(254).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(255).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(256).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(257).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(258).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(259).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(260).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(261).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(262).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(263).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(264).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(265).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(266).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(267).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(268).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(269).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(270).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(271).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(272).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(273).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(274).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(275).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(276).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(277).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(278).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(279).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(280).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(281).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(282).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(283).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(284).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(285).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(286).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(287).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(288).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(289).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(290).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(291).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(292).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(293).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(294).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(295).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(296).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(297).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(298).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(299).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(300).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(301).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(302).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(303).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(304).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(305).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(306).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(307).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(308).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(309).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(310).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(311).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(312).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(313).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(314).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(315).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(316).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(317).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(318).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(319).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(320).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(321).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(322).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(323).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(324).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(325).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(326).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(327).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(328).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(329).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(330).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(331).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(332).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(333).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(334).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(335).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(336).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(337).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(338).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(339).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(340).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(341).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(342).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(343).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(344).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(345).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(346).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(347).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(348).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(349).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(350).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(351).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(352).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(353).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(354).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(355).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(356).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(357).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(358).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(359).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(360).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(361).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(362).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(363).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(364).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(365).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(366).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(367).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(368).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(369).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(370).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(371).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(372).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(373).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(374).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(375).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(376).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(377).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(378).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(379).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(380).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(381).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(382).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(383).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(384).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(385).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(386).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(387).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(388).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(389).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(390).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(391).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(392).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(393).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(394).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(395).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(396).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(397).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(398).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(399).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(400).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(401).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(402).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(403).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(404).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(405).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(406).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(407).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(408).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(409).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(410).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(411).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(412).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(413).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(414).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(415).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(416).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(417).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(418).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(419).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(420).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(421).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(422).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(423).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(424).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(425).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(426).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(427).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(428).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(429).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(430).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(431).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(432).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(433).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(434).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(435).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(436).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(437).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(438).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(439).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(440).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(441).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(442).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(443).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(444).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(445).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(446).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(447).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(448).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(449).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(450).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(451).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(452).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(453).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(454).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(455).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(456).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(457).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(458).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(459).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(460).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(461).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(462).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(463).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(464).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(465).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(466).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(467).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(468).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(469).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(470).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(471).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(472).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(473).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(474).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(475).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(476).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(477).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(478).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(479).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(480).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(481).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(482).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(483).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(484).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(485).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(486).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(487).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(488).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(489).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(490).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(491).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(492).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(493).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(494).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(495).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(496).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(497).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(498).Height = 18.0!
        Me.vasRcvData_Sheet1.Rows.Get(499).Height = 18.0!
        Me.vasRcvData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.vasRcvData.SetViewportLeftColumn(0, 0, 6)
        Me.vasRcvData.SetActiveViewport(0, 0, -1)
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = resources.GetString("TabPage2.AccessibleDescription")
        Me.TabPage2.AccessibleName = resources.GetString("TabPage2.AccessibleName")
        Me.TabPage2.Anchor = CType(resources.GetObject("TabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage2.AutoScroll = CType(resources.GetObject("TabPage2.AutoScroll"), Boolean)
        Me.TabPage2.AutoScrollMargin = CType(resources.GetObject("TabPage2.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage2.AutoScrollMinSize = CType(resources.GetObject("TabPage2.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage2.BackgroundImage = CType(resources.GetObject("TabPage2.BackgroundImage"), System.Drawing.Image)
        Me.TabPage2.Controls.Add(Me.btnRcvCancel)
        Me.TabPage2.Controls.Add(Me.lblStatus)
        Me.TabPage2.Controls.Add(Me.btnRcvRetry)
        Me.TabPage2.Controls.Add(Me.picImage)
        Me.TabPage2.Dock = CType(resources.GetObject("TabPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage2.Enabled = CType(resources.GetObject("TabPage2.Enabled"), Boolean)
        Me.TabPage2.Font = CType(resources.GetObject("TabPage2.Font"), System.Drawing.Font)
        Me.TabPage2.ImageIndex = CType(resources.GetObject("TabPage2.ImageIndex"), Integer)
        Me.TabPage2.ImeMode = CType(resources.GetObject("TabPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage2.Location = CType(resources.GetObject("TabPage2.Location"), System.Drawing.Point)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.RightToLeft = CType(resources.GetObject("TabPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage2.Size = CType(resources.GetObject("TabPage2.Size"), System.Drawing.Size)
        Me.TabPage2.TabIndex = CType(resources.GetObject("TabPage2.TabIndex"), Integer)
        Me.TabPage2.Text = resources.GetString("TabPage2.Text")
        Me.TabPage2.ToolTipText = resources.GetString("TabPage2.ToolTipText")
        Me.TabPage2.Visible = CType(resources.GetObject("TabPage2.Visible"), Boolean)
        '
        'btnRcvCancel
        '
        Me.btnRcvCancel.AccessibleDescription = resources.GetString("btnRcvCancel.AccessibleDescription")
        Me.btnRcvCancel.AccessibleName = resources.GetString("btnRcvCancel.AccessibleName")
        Me.btnRcvCancel.Anchor = CType(resources.GetObject("btnRcvCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnRcvCancel.BackgroundImage = CType(resources.GetObject("btnRcvCancel.BackgroundImage"), System.Drawing.Image)
        Me.btnRcvCancel.Dock = CType(resources.GetObject("btnRcvCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.btnRcvCancel.Enabled = CType(resources.GetObject("btnRcvCancel.Enabled"), Boolean)
        Me.btnRcvCancel.FlatStyle = CType(resources.GetObject("btnRcvCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnRcvCancel.Font = CType(resources.GetObject("btnRcvCancel.Font"), System.Drawing.Font)
        Me.btnRcvCancel.Image = CType(resources.GetObject("btnRcvCancel.Image"), System.Drawing.Image)
        Me.btnRcvCancel.ImageAlign = CType(resources.GetObject("btnRcvCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnRcvCancel.ImageIndex = CType(resources.GetObject("btnRcvCancel.ImageIndex"), Integer)
        Me.btnRcvCancel.ImeMode = CType(resources.GetObject("btnRcvCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnRcvCancel.Location = CType(resources.GetObject("btnRcvCancel.Location"), System.Drawing.Point)
        Me.btnRcvCancel.Name = "btnRcvCancel"
        Me.btnRcvCancel.RightToLeft = CType(resources.GetObject("btnRcvCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnRcvCancel.Size = CType(resources.GetObject("btnRcvCancel.Size"), System.Drawing.Size)
        Me.btnRcvCancel.TabIndex = CType(resources.GetObject("btnRcvCancel.TabIndex"), Integer)
        Me.btnRcvCancel.Text = resources.GetString("btnRcvCancel.Text")
        Me.btnRcvCancel.TextAlign = CType(resources.GetObject("btnRcvCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnRcvCancel.Visible = CType(resources.GetObject("btnRcvCancel.Visible"), Boolean)
        '
        'lblStatus
        '
        Me.lblStatus.AccessibleDescription = resources.GetString("lblStatus.AccessibleDescription")
        Me.lblStatus.AccessibleName = resources.GetString("lblStatus.AccessibleName")
        Me.lblStatus.Anchor = CType(resources.GetObject("lblStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = CType(resources.GetObject("lblStatus.AutoSize"), Boolean)
        Me.lblStatus.Dock = CType(resources.GetObject("lblStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.lblStatus.Enabled = CType(resources.GetObject("lblStatus.Enabled"), Boolean)
        Me.lblStatus.Font = CType(resources.GetObject("lblStatus.Font"), System.Drawing.Font)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Image = CType(resources.GetObject("lblStatus.Image"), System.Drawing.Image)
        Me.lblStatus.ImageAlign = CType(resources.GetObject("lblStatus.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.ImageIndex = CType(resources.GetObject("lblStatus.ImageIndex"), Integer)
        Me.lblStatus.ImeMode = CType(resources.GetObject("lblStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblStatus.Location = CType(resources.GetObject("lblStatus.Location"), System.Drawing.Point)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = CType(resources.GetObject("lblStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblStatus.Size = CType(resources.GetObject("lblStatus.Size"), System.Drawing.Size)
        Me.lblStatus.TabIndex = CType(resources.GetObject("lblStatus.TabIndex"), Integer)
        Me.lblStatus.Text = resources.GetString("lblStatus.Text")
        Me.lblStatus.TextAlign = CType(resources.GetObject("lblStatus.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblStatus.Visible = CType(resources.GetObject("lblStatus.Visible"), Boolean)
        '
        'btnRcvRetry
        '
        Me.btnRcvRetry.AccessibleDescription = resources.GetString("btnRcvRetry.AccessibleDescription")
        Me.btnRcvRetry.AccessibleName = resources.GetString("btnRcvRetry.AccessibleName")
        Me.btnRcvRetry.Anchor = CType(resources.GetObject("btnRcvRetry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnRcvRetry.BackgroundImage = CType(resources.GetObject("btnRcvRetry.BackgroundImage"), System.Drawing.Image)
        Me.btnRcvRetry.Dock = CType(resources.GetObject("btnRcvRetry.Dock"), System.Windows.Forms.DockStyle)
        Me.btnRcvRetry.Enabled = CType(resources.GetObject("btnRcvRetry.Enabled"), Boolean)
        Me.btnRcvRetry.FlatStyle = CType(resources.GetObject("btnRcvRetry.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnRcvRetry.Font = CType(resources.GetObject("btnRcvRetry.Font"), System.Drawing.Font)
        Me.btnRcvRetry.Image = CType(resources.GetObject("btnRcvRetry.Image"), System.Drawing.Image)
        Me.btnRcvRetry.ImageAlign = CType(resources.GetObject("btnRcvRetry.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnRcvRetry.ImageIndex = CType(resources.GetObject("btnRcvRetry.ImageIndex"), Integer)
        Me.btnRcvRetry.ImeMode = CType(resources.GetObject("btnRcvRetry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnRcvRetry.Location = CType(resources.GetObject("btnRcvRetry.Location"), System.Drawing.Point)
        Me.btnRcvRetry.Name = "btnRcvRetry"
        Me.btnRcvRetry.RightToLeft = CType(resources.GetObject("btnRcvRetry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnRcvRetry.Size = CType(resources.GetObject("btnRcvRetry.Size"), System.Drawing.Size)
        Me.btnRcvRetry.TabIndex = CType(resources.GetObject("btnRcvRetry.TabIndex"), Integer)
        Me.btnRcvRetry.Text = resources.GetString("btnRcvRetry.Text")
        Me.btnRcvRetry.TextAlign = CType(resources.GetObject("btnRcvRetry.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnRcvRetry.Visible = CType(resources.GetObject("btnRcvRetry.Visible"), Boolean)
        '
        'picImage
        '
        Me.picImage.AccessibleDescription = resources.GetString("picImage.AccessibleDescription")
        Me.picImage.AccessibleName = resources.GetString("picImage.AccessibleName")
        Me.picImage.Anchor = CType(resources.GetObject("picImage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.picImage.BackgroundImage = CType(resources.GetObject("picImage.BackgroundImage"), System.Drawing.Image)
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picImage.Dock = CType(resources.GetObject("picImage.Dock"), System.Windows.Forms.DockStyle)
        Me.picImage.Enabled = CType(resources.GetObject("picImage.Enabled"), Boolean)
        Me.picImage.Font = CType(resources.GetObject("picImage.Font"), System.Drawing.Font)
        Me.picImage.Image = CType(resources.GetObject("picImage.Image"), System.Drawing.Image)
        Me.picImage.ImeMode = CType(resources.GetObject("picImage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.picImage.Location = CType(resources.GetObject("picImage.Location"), System.Drawing.Point)
        Me.picImage.Name = "picImage"
        Me.picImage.RightToLeft = CType(resources.GetObject("picImage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.picImage.Size = CType(resources.GetObject("picImage.Size"), System.Drawing.Size)
        Me.picImage.SizeMode = CType(resources.GetObject("picImage.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.picImage.TabIndex = CType(resources.GetObject("picImage.TabIndex"), Integer)
        Me.picImage.TabStop = False
        Me.picImage.Text = resources.GetString("picImage.Text")
        Me.picImage.Visible = CType(resources.GetObject("picImage.Visible"), Boolean)
        '
        'TabPage5
        '
        Me.TabPage5.AccessibleDescription = resources.GetString("TabPage5.AccessibleDescription")
        Me.TabPage5.AccessibleName = resources.GetString("TabPage5.AccessibleName")
        Me.TabPage5.Anchor = CType(resources.GetObject("TabPage5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage5.AutoScroll = CType(resources.GetObject("TabPage5.AutoScroll"), Boolean)
        Me.TabPage5.AutoScrollMargin = CType(resources.GetObject("TabPage5.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage5.AutoScrollMinSize = CType(resources.GetObject("TabPage5.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage5.BackgroundImage = CType(resources.GetObject("TabPage5.BackgroundImage"), System.Drawing.Image)
        Me.TabPage5.Controls.Add(Me.cmbSex)
        Me.TabPage5.Controls.Add(Me.cmbMeasID)
        Me.TabPage5.Controls.Add(Me.cmbMeasMode)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.btnNewEntryCancel)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.txtNameFirst)
        Me.TabPage5.Controls.Add(Me.dtpBirth)
        Me.TabPage5.Controls.Add(Me.lblIDNew)
        Me.TabPage5.Controls.Add(Me.btnNewEntry)
        Me.TabPage5.Controls.Add(Me.lblFix9)
        Me.TabPage5.Controls.Add(Me.lblFix8)
        Me.TabPage5.Controls.Add(Me.lblFix7)
        Me.TabPage5.Controls.Add(Me.txtNameLast)
        Me.TabPage5.Controls.Add(Me.txtKarte)
        Me.TabPage5.Controls.Add(Me.lblFix11)
        Me.TabPage5.Controls.Add(Me.lblFix10)
        Me.TabPage5.Dock = CType(resources.GetObject("TabPage5.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage5.Enabled = CType(resources.GetObject("TabPage5.Enabled"), Boolean)
        Me.TabPage5.Font = CType(resources.GetObject("TabPage5.Font"), System.Drawing.Font)
        Me.TabPage5.ImageIndex = CType(resources.GetObject("TabPage5.ImageIndex"), Integer)
        Me.TabPage5.ImeMode = CType(resources.GetObject("TabPage5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage5.Location = CType(resources.GetObject("TabPage5.Location"), System.Drawing.Point)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.RightToLeft = CType(resources.GetObject("TabPage5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage5.Size = CType(resources.GetObject("TabPage5.Size"), System.Drawing.Size)
        Me.TabPage5.TabIndex = CType(resources.GetObject("TabPage5.TabIndex"), Integer)
        Me.TabPage5.Text = resources.GetString("TabPage5.Text")
        Me.TabPage5.ToolTipText = resources.GetString("TabPage5.ToolTipText")
        Me.TabPage5.Visible = CType(resources.GetObject("TabPage5.Visible"), Boolean)
        '
        'cmbSex
        '
        Me.cmbSex.AccessibleDescription = resources.GetString("cmbSex.AccessibleDescription")
        Me.cmbSex.AccessibleName = resources.GetString("cmbSex.AccessibleName")
        Me.cmbSex.Anchor = CType(resources.GetObject("cmbSex.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbSex.BackgroundImage = CType(resources.GetObject("cmbSex.BackgroundImage"), System.Drawing.Image)
        Me.cmbSex.Dock = CType(resources.GetObject("cmbSex.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Enabled = CType(resources.GetObject("cmbSex.Enabled"), Boolean)
        Me.cmbSex.Font = CType(resources.GetObject("cmbSex.Font"), System.Drawing.Font)
        Me.cmbSex.ImeMode = CType(resources.GetObject("cmbSex.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbSex.IntegralHeight = CType(resources.GetObject("cmbSex.IntegralHeight"), Boolean)
        Me.cmbSex.ItemHeight = CType(resources.GetObject("cmbSex.ItemHeight"), Integer)
        Me.cmbSex.Items.AddRange(New Object() {resources.GetString("cmbSex.Items"), resources.GetString("cmbSex.Items1"), resources.GetString("cmbSex.Items2")})
        Me.cmbSex.Location = CType(resources.GetObject("cmbSex.Location"), System.Drawing.Point)
        Me.cmbSex.MaxDropDownItems = CType(resources.GetObject("cmbSex.MaxDropDownItems"), Integer)
        Me.cmbSex.MaxLength = CType(resources.GetObject("cmbSex.MaxLength"), Integer)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.RightToLeft = CType(resources.GetObject("cmbSex.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbSex.Size = CType(resources.GetObject("cmbSex.Size"), System.Drawing.Size)
        Me.cmbSex.TabIndex = CType(resources.GetObject("cmbSex.TabIndex"), Integer)
        Me.cmbSex.Text = resources.GetString("cmbSex.Text")
        Me.cmbSex.Visible = CType(resources.GetObject("cmbSex.Visible"), Boolean)
        '
        'cmbMeasID
        '
        Me.cmbMeasID.AccessibleDescription = resources.GetString("cmbMeasID.AccessibleDescription")
        Me.cmbMeasID.AccessibleName = resources.GetString("cmbMeasID.AccessibleName")
        Me.cmbMeasID.Anchor = CType(resources.GetObject("cmbMeasID.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMeasID.BackgroundImage = CType(resources.GetObject("cmbMeasID.BackgroundImage"), System.Drawing.Image)
        Me.cmbMeasID.Dock = CType(resources.GetObject("cmbMeasID.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMeasID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasID.Enabled = CType(resources.GetObject("cmbMeasID.Enabled"), Boolean)
        Me.cmbMeasID.Font = CType(resources.GetObject("cmbMeasID.Font"), System.Drawing.Font)
        Me.cmbMeasID.ImeMode = CType(resources.GetObject("cmbMeasID.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMeasID.IntegralHeight = CType(resources.GetObject("cmbMeasID.IntegralHeight"), Boolean)
        Me.cmbMeasID.ItemHeight = CType(resources.GetObject("cmbMeasID.ItemHeight"), Integer)
        Me.cmbMeasID.Location = CType(resources.GetObject("cmbMeasID.Location"), System.Drawing.Point)
        Me.cmbMeasID.MaxDropDownItems = CType(resources.GetObject("cmbMeasID.MaxDropDownItems"), Integer)
        Me.cmbMeasID.MaxLength = CType(resources.GetObject("cmbMeasID.MaxLength"), Integer)
        Me.cmbMeasID.Name = "cmbMeasID"
        Me.cmbMeasID.RightToLeft = CType(resources.GetObject("cmbMeasID.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cmbMeasID.Size = CType(resources.GetObject("cmbMeasID.Size"), System.Drawing.Size)
        Me.cmbMeasID.TabIndex = CType(resources.GetObject("cmbMeasID.TabIndex"), Integer)
        Me.cmbMeasID.TabStop = False
        Me.cmbMeasID.Text = resources.GetString("cmbMeasID.Text")
        Me.cmbMeasID.Visible = CType(resources.GetObject("cmbMeasID.Visible"), Boolean)
        '
        'cmbMeasMode
        '
        Me.cmbMeasMode.AccessibleDescription = resources.GetString("cmbMeasMode.AccessibleDescription")
        Me.cmbMeasMode.AccessibleName = resources.GetString("cmbMeasMode.AccessibleName")
        Me.cmbMeasMode.Anchor = CType(resources.GetObject("cmbMeasMode.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cmbMeasMode.BackgroundImage = CType(resources.GetObject("cmbMeasMode.BackgroundImage"), System.Drawing.Image)
        Me.cmbMeasMode.Dock = CType(resources.GetObject("cmbMeasMode.Dock"), System.Windows.Forms.DockStyle)
        Me.cmbMeasMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeasMode.Enabled = CType(resources.GetObject("cmbMeasMode.Enabled"), Boolean)
        Me.cmbMeasMode.Font = CType(resources.GetObject("cmbMeasMode.Font"), System.Drawing.Font)
        Me.cmbMeasMode.ImeMode = CType(resources.GetObject("cmbMeasMode.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cmbMeasMode.IntegralHeight = CType(resources.GetObject("cmbMeasMode.IntegralHeight"), Boolean)
    End Sub

End Class
