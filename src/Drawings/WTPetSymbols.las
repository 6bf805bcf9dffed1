ZNLAS	1
B	Shirt
EB
B	Tank
EB
B	Tshirt
EB
B	Hoodie
EB
B	Dress
EB
B	Skirt
EB
B	Vest
EB
B	Pajamas
EB
B	Raincoat
EB
B	Sweater
EB
B	WinterCoat
EB
B	UnionSuit
EB
B	Tuxedo
EB
B	Cape
EB
B	Sundress
EB
B	Pants
EB
B	PawProtectors
EB
B	EveningCoat
EB
B	SailorDress
EB
B	EveningGown
EB
B	PartyDress
EB
B	PleatedSkirt
EB
B	CycleJacket
EB
B	LayeredCape
EB
B	TiedBowTie
EB
B	RuffleTie
EB
B	PointedTie
EB
B	TestGarment
EB
B	OpenTote
EB
B	PeekABooTote
EB
B	TravelBed
EB
B	TravelCarrier
EB
B	BicycleCarrier
EB
B	HandsFreeCarrier
EB
B	BackPack
EB
B	TreatBag
EB
B	Dogmat
EB
B	Catmat
EB
B	House
EB
B	SofaBed
EB
B	Harness
EB
B	SunHat
EB
B	Beret
EB
B	BaseballHat
EB
B	NewsboyCap
EB
B	SkiHat
EB
B	Fedora
EB
B	ChefsHat
EB
B	DartedBeret
EB
B	SailorCap
EB
B	RainHat
EB
